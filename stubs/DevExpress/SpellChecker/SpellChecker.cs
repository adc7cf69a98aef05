// Stand-in for DevExpress XtraSpellChecker: checks the words of a control against the word lists of its dictionaries
// (a custom dictionary filled by the code, and word-list files where present) and lists the unknown ones.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace DevExpress.XtraSpellChecker
{
    public enum SpellCheckMode { OnDemand, AsYouType }

    public abstract class SpellCheckerDictionaryBase
    {
        protected readonly HashSet<string> Words = new HashSet<string>(StringComparer.OrdinalIgnoreCase);
        public string DictionaryPath { get; set; }
        public CultureInfo Culture { get; set; } = CultureInfo.CurrentCulture;
        public int WordCount => Words.Count;
        public virtual void Load() { if (!string.IsNullOrEmpty(DictionaryPath) && File.Exists(DictionaryPath)) foreach (var l in File.ReadAllLines(DictionaryPath)) AddWord(l); }
        public void AddWord(string word) { word = (word ?? "").Trim(); if (word.Length > 0) Words.Add(word); }
        public bool Contains(string word) => Words.Contains(word);
    }

    public class SpellCheckerDictionary : SpellCheckerDictionaryBase { }

    public class SpellCheckerCustomDictionary : SpellCheckerDictionaryBase
    {
        public SpellCheckerCustomDictionary() { }
        public SpellCheckerCustomDictionary(string path, CultureInfo culture) { DictionaryPath = path; Culture = culture; Load(); }
        public void AddWords(IEnumerable words) { foreach (var w in words) foreach (var p in SpellChecker.Split(Convert.ToString(w))) AddWord(p); }
        public void Clear() => Words.Clear();
        public void Save() { if (!string.IsNullOrEmpty(DictionaryPath)) File.WriteAllLines(DictionaryPath, Words.OrderBy(w => w)); }
    }

    public class SpellChecker : Component
    {
        public SpellChecker() { }
        public SpellChecker(IContainer container) { container?.Add(this); }
        public List<SpellCheckerDictionaryBase> Dictionaries { get; } = new List<SpellCheckerDictionaryBase>();
        public CultureInfo Culture { get; set; } = CultureInfo.CurrentCulture;
        public Control ParentContainer { get; set; }
        /// <summary>
        /// Choosing AsYouType starts no checking in this stub. In XtraSpellChecker, that mode marks
        /// misspelled words while the user types.
        /// </summary>
        public SpellCheckMode SpellCheckMode { get; set; }

        internal static IEnumerable<string> Split(string text) => Regex.Matches(text ?? "", @"[\p{L}']+").Cast<Match>().Select(m => m.Value.Trim('\''));

        // The words of the control that no dictionary with words knows; none when no dictionary has words.
        public List<string> UnknownWords(string text)
        {
            foreach (var d in Dictionaries.Where(d => d.WordCount == 0)) d.Load();
            var known = Dictionaries.Where(d => d.WordCount > 0).ToList();
            if (known.Count == 0) return new List<string>();
            return Split(text).Where(w => w.Length > 1 && !w.All(char.IsUpper) && !known.Any(d => d.Contains(w))).Distinct(StringComparer.OrdinalIgnoreCase).ToList();
        }
        public void Check(Control control)
        {
            var unknown = UnknownWords(control?.Text);
            // One message box lists the unknown words here. XtraSpellChecker instead opens its
            // spelling dialog to step through the words and offer corrections.
            MessageBox.Show(control?.FindForm(), unknown.Count == 0 ? "The spelling check is complete." : "Words not found in the dictionaries:" + Environment.NewLine + string.Join(Environment.NewLine, unknown), "Spelling");
        }
        public string Check(string text) => string.Join(" ", UnknownWords(text));
    }
}
