' Wires the main form's data-entry controls into a capture-and-restore scheme driven by focus and
' key presses. Each control is held in a WithEvents field so that Handles clauses can bind one
' handler per event. GotFocus handlers copy the focused field's current value into the shared
' OldValue. Two combo boxes store their selection index, passed through CStr, and the other fields
' store their text. KeyDown handlers pass the field and its KeyEventArgs to RestoreIndexOnEscape
' or RestoreTextOnEscape. Because OldValue is one member shared by all fields, it holds only the
' value of the handled field that most recently gained focus, and every GotFocus and KeyDown
' handler names its control directly instead of using sender.
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles clauses compile only against fields declared WithEvents, so that modifier must stay
    ''' on every control field here. Assigning another control to one of these fields moves its
    ''' handlers to the new instance and unhooks the old one. Of the five ComboBox fields, three are
    ''' routed to RestoreIndexOnEscape and two to RestoreTextOnEscape, so check which helper a combo
    ''' box uses before changing how it stores its value.
    ''' </summary>
    Friend WithEvents cc0c478f3b075f9330156646f5c097397 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Every TextBox field in this list has a KeyDown handler that calls RestoreTextOnEscape with
    ''' that same field. Friend access lets other code in the assembly reach these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents c95b73cff5888961ecc695a902bd3dd66 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This combo box and the one after it save SelectedIndex on focus, so the saved value is an
    ''' item position. If the items are reloaded or reordered between focus and the key press, the
    ''' same number points at a different entry.
    ''' </summary>
    Friend WithEvents c14d82730fb4541b5c438b288770168eb As System.Windows.Forms.ComboBox
    Friend WithEvents cf086c666c01f645bfd3cc3ca71ff2f78 As System.Windows.Forms.ComboBox
    Friend WithEvents c1ed27dad5e89ba1fc31131f818d7a3a2 As System.Windows.Forms.TextBox
    Friend WithEvents c1501672a0633d25d88e15df984cd0263 As System.Windows.Forms.TextBox
    Friend WithEvents c925734ea5c216ecf18a4aaa696831eaf As System.Windows.Forms.TextBox
    Friend WithEvents cc73ece06d27336210f4b08e2b383f175 As System.Windows.Forms.TextBox
    Friend WithEvents ca92b9d4fbb20a637b0bfc2f27456887e As System.Windows.Forms.TextBox
    Friend WithEvents c03b846222cbdbca86fd312e3388ebbd8 As System.Windows.Forms.TextBox
    Friend WithEvents c75be9af9ee554bcc864a2e9c21e5b4ff As System.Windows.Forms.TextBox
    Friend WithEvents c7068be09512fd9f7311de38aa97d8629 As System.Windows.Forms.TextBox
    Friend WithEvents c13a48c7b21bdfd7ce11b6fc6084c11a9 As System.Windows.Forms.TextBox
    Friend WithEvents c335da8495c49607729042ec91876cfdb As System.Windows.Forms.TextBox
    Friend WithEvents c44d28c87455182df39f59268a51cc9ee As System.Windows.Forms.TextBox
    Friend WithEvents c98b92358f86e8433f8696f9a955275f5 As System.Windows.Forms.TextBox
    Friend WithEvents cfbebf8bb60146707f92897c0d423d6d5 As System.Windows.Forms.TextBox
    Friend WithEvents cce1aac2c3a375f29ac22e094f8b9bd32 As System.Windows.Forms.TextBox
    Friend WithEvents cd32be723c5249226ee469d353248108c As System.Windows.Forms.TextBox
    Friend WithEvents c2e3941a440fff32e35900bdb818ad8b4 As System.Windows.Forms.TextBox
    Friend WithEvents ccd84e71ca9549ec5d34c3475424df077 As System.Windows.Forms.TextBox
    Friend WithEvents cc15da071fd2c599b2a559cce58abc80c As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Though a ComboBox, this field is tracked by its Text: its GotFocus handler saves the
    ''' displayed string and its KeyDown handler uses the text helper. The saved value therefore
    ''' survives a change in item order but not a change in the item's display text.
    ''' </summary>
    Friend WithEvents cb621ed541e95775a37b63b5b80f9b354 As System.Windows.Forms.ComboBox
    Friend WithEvents c3cb2f6303b70cb2611ca26bb8c10c77b As System.Windows.Forms.TextBox
    Friend WithEvents c992ed520f7345f8894c539387eb18b2f As System.Windows.Forms.TextBox
    Friend WithEvents ce0093949bae27159b4396824aac4d889 As System.Windows.Forms.TextBox
    Friend WithEvents c8c29fc356218ad9ed9472ca5ddb21abf As System.Windows.Forms.TextBox
    Friend WithEvents c912a976fa2afc1917379e0569f08acb2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' MaskedTextBox and TextBox both derive from TextBoxBase and expose Text, which lets the
    ''' masked fields share the text helper with the plain boxes. The Text of a masked box follows
    ''' its TextMaskFormat setting, which decides whether prompt and literal characters are included
    ''' in the value read.
    ''' </summary>
    Friend WithEvents c172885795715f1c8bc2c0065a10f27cb As System.Windows.Forms.MaskedTextBox
    Friend WithEvents c9d3c9fcbb17f25776cb81b2d2c428334 As System.Windows.Forms.TextBox
    Friend WithEvents c347c1635ee859e3d71d3db48b444621f As System.Windows.Forms.TextBox
    Friend WithEvents cad5224780b928b52ae1c1057f748d946 As System.Windows.Forms.TextBox
    Friend WithEvents cdb46d695c82ee271f68f3b4ab0d9d132 As System.Windows.Forms.TextBox
    Friend WithEvents cb12134e4680eb3b0d5160aa7d8f176bd As System.Windows.Forms.MaskedTextBox
    Friend WithEvents c2bd1e7507c91a682f3e096de664765fb As System.Windows.Forms.TextBox
    Friend WithEvents c8dee520d7bd7300d8ef2135d83876b3f As System.Windows.Forms.TextBox
    Friend WithEvents cdbf4841d2428706e39d1870c9b6fb83a As System.Windows.Forms.TextBox
    Friend WithEvents cfd49960ab9c4ee650f3ddeff9fe6e84d As System.Windows.Forms.TextBox
    Friend WithEvents c69bd428ff565aa862030af8a4acbd4e1 As System.Windows.Forms.TextBox
    Friend WithEvents cf99956ac4c6a7f094aad9e69d65c35eb As System.Windows.Forms.TextBox
    Friend WithEvents c189e8237191bb090a0c82259566664d6 As System.Windows.Forms.TextBox
    Friend WithEvents cbfe3539faca313942413b911e37d5251 As System.Windows.Forms.ComboBox
    Friend WithEvents c7b144a161865b76c649456b302c26810 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' The fields that remember a selection index, and this one, send key presses to
    ''' RestoreIndexOnEscape. Text and masked fields use
    ''' RestoreTextOnEscape instead. Keep that pairing when a field is added or its
    ''' type is changed, since the two helpers are called for different kinds of field.
    ''' </summary>
    Private Sub c459752403525cabc66a3dc7f8ce978fa(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cc0c478f3b075f9330156646f5c097397.KeyDown
        RestoreIndexOnEscape(cc0c478f3b075f9330156646f5c097397, e)

    End Sub
    Private Sub c7e34ca60f86d82d04e9a685406ea2eeb(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c95b73cff5888961ecc695a902bd3dd66.KeyDown
        ' The same KeyEventArgs object is handed on, so any change the helper makes to it, such as
        ' setting Handled or SuppressKeyPress, is what the text box acts on after this handler
        ' returns.
        RestoreTextOnEscape(c95b73cff5888961ecc695a902bd3dd66, e)

    End Sub
    ''' <summary>
    ''' GotFocus fires on every entry into the control, whether by mouse, Tab or code. The saved
    ''' index is therefore refreshed on each visit rather than captured once when the form opens.
    ''' </summary>
    Private Sub c03c1e426d7043a03f3ace47e25f5a972(ByVal sender As Object, ByVal e As System.EventArgs) Handles c14d82730fb4541b5c438b288770168eb.GotFocus
        ' CStr turns the index into text, the same form the text fields store. The third item
        ' gives "2", and a combo box with nothing selected gives "-1".
        OldValue = CStr(c14d82730fb4541b5c438b288770168eb.SelectedIndex)
    End Sub
    Private Sub cc17ff240729edcb0edf776a7bb0acddf(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c14d82730fb4541b5c438b288770168eb.KeyDown
        RestoreIndexOnEscape(c14d82730fb4541b5c438b288770168eb, e)

    End Sub
    Private Sub ce990807a0c81f1b33fa01188e7ab9268(ByVal sender As Object, ByVal e As System.EventArgs) Handles cf086c666c01f645bfd3cc3ca71ff2f78.GotFocus
        ' Tabbing from the previous combo box into this one replaces its saved index, say "2",
        ' with this box's own index such as "0". OldValue keeps no per-field history.
        OldValue = CStr(cf086c666c01f645bfd3cc3ca71ff2f78.SelectedIndex)
    End Sub
    Private Sub ce59d0c5fa0a01b1efff4fba968978e17(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cf086c666c01f645bfd3cc3ca71ff2f78.KeyDown
        ' Index capture and index helper stay paired for this field. If this call went to the text
        ' helper instead, that helper would be handed a field whose saved OldValue is an index
        ' string such as "0" rather than its text.
        RestoreIndexOnEscape(cf086c666c01f645bfd3cc3ca71ff2f78, e)

    End Sub
    Private Sub c06dab56aa7218a48fbbded2b75d8653c(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1ed27dad5e89ba1fc31131f818d7a3a2.KeyDown
        RestoreTextOnEscape(c1ed27dad5e89ba1fc31131f818d7a3a2, e)

    End Sub
    Private Sub c458ceb17fc2ecb3a7baa7767c1afd37a(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1501672a0633d25d88e15df984cd0263.KeyDown
        RestoreTextOnEscape(c1501672a0633d25d88e15df984cd0263, e)

    End Sub
    ''' <summary>
    ''' Concatenating with "" yields a String even if Text were Nothing, because VB's &amp; operator
    ''' treats Nothing as an empty string. An empty box thus stores "" and never Nothing.
    ''' </summary>
    Private Sub cdff6258fcc587f43ab5a4f601e3f1c54(ByVal sender As Object, ByVal e As System.EventArgs) Handles c925734ea5c216ecf18a4aaa696831eaf.GotFocus
        OldValue = "" & c925734ea5c216ecf18a4aaa696831eaf.Text
    End Sub

    Private Sub c954bba50527508a68017309b4c187042(ByVal sender As Object, ByVal e As System.EventArgs) Handles cc73ece06d27336210f4b08e2b383f175.GotFocus
        OldValue = "" & cc73ece06d27336210f4b08e2b383f175.Text
    End Sub

    Private Sub ca802919edf97533b29228824b78b1833(ByVal sender As Object, ByVal e As System.EventArgs) Handles ca92b9d4fbb20a637b0bfc2f27456887e.GotFocus
        OldValue = "" & ca92b9d4fbb20a637b0bfc2f27456887e.Text
    End Sub

    Private Sub c653d4c4689e302e07bdb6cfb4a2f8df3(ByVal sender As Object, ByVal e As System.EventArgs) Handles c03b846222cbdbca86fd312e3388ebbd8.GotFocus
        OldValue = "" & c03b846222cbdbca86fd312e3388ebbd8.Text
    End Sub

    Private Sub c91c8f86859b6544e28eb2eb0db42b9b5(ByVal sender As Object, ByVal e As System.EventArgs) Handles c75be9af9ee554bcc864a2e9c21e5b4ff.GotFocus
        OldValue = "" & c75be9af9ee554bcc864a2e9c21e5b4ff.Text
    End Sub

    Private Sub c2d67ef1c5236d4b34415c293acab11b1(ByVal sender As Object, ByVal e As System.EventArgs) Handles c7068be09512fd9f7311de38aa97d8629.GotFocus
        OldValue = "" & c7068be09512fd9f7311de38aa97d8629.Text
    End Sub

    ''' <summary>
    ''' Each of these text captures overwrites OldValue unconditionally and records nothing about
    ''' which field the value came from. The value read later belongs to this field only while focus
    ''' has not entered another handled field.
    ''' </summary>
    Private Sub cd01910dcc92df3f60ca94a6facf21094(ByVal sender As Object, ByVal e As System.EventArgs) Handles c13a48c7b21bdfd7ce11b6fc6084c11a9.GotFocus
        OldValue = "" & c13a48c7b21bdfd7ce11b6fc6084c11a9.Text
    End Sub

    Private Sub c759a2bd3f73ea57da9c272bbdc8091f1(ByVal sender As Object, ByVal e As System.EventArgs) Handles c335da8495c49607729042ec91876cfdb.GotFocus
        OldValue = "" & c335da8495c49607729042ec91876cfdb.Text
    End Sub

    Private Sub c203d6eeaf5aa7ea1c5d70505f75f90a6(ByVal sender As Object, ByVal e As System.EventArgs) Handles c44d28c87455182df39f59268a51cc9ee.GotFocus
        OldValue = "" & c44d28c87455182df39f59268a51cc9ee.Text
    End Sub

    Private Sub c246b265424d8e9a137921c762bd495c3(ByVal sender As Object, ByVal e As System.EventArgs) Handles c98b92358f86e8433f8696f9a955275f5.GotFocus
        OldValue = "" & c98b92358f86e8433f8696f9a955275f5.Text
    End Sub

    Private Sub cde3a795c49d827e51ba5baba08e4eda7(ByVal sender As Object, ByVal e As System.EventArgs) Handles cfbebf8bb60146707f92897c0d423d6d5.GotFocus
        OldValue = "" & cfbebf8bb60146707f92897c0d423d6d5.Text
    End Sub

    Private Sub cac774b16cbe6e13a7cf845ae97fe20e1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cce1aac2c3a375f29ac22e094f8b9bd32.GotFocus
        OldValue = "" & cce1aac2c3a375f29ac22e094f8b9bd32.Text
    End Sub

    Private Sub cbab356d267b99842b5e0e1e9f986baf8(ByVal sender As Object, ByVal e As System.EventArgs) Handles cd32be723c5249226ee469d353248108c.GotFocus
        OldValue = "" & cd32be723c5249226ee469d353248108c.Text
    End Sub

    Private Sub cf0a1afc879e609d31311d9d029f06ef9(ByVal sender As Object, ByVal e As System.EventArgs) Handles c2e3941a440fff32e35900bdb818ad8b4.GotFocus
        OldValue = "" & c2e3941a440fff32e35900bdb818ad8b4.Text
    End Sub

    Private Sub c09cdd6564d8a6401142267d5ad54c238(ByVal sender As Object, ByVal e As System.EventArgs) Handles ccd84e71ca9549ec5d34c3475424df077.GotFocus
        OldValue = "" & ccd84e71ca9549ec5d34c3475424df077.Text
    End Sub

    ''' <summary>
    ''' Text is read at the moment focus arrives, before any editing in this visit, so the saved
    ''' string is the value the field held when the user entered it.
    ''' </summary>
    Private Sub cd8c30f11a6c63af3d4048268bdceffa7(ByVal sender As Object, ByVal e As System.EventArgs) Handles cc15da071fd2c599b2a559cce58abc80c.GotFocus
        OldValue = "" & cc15da071fd2c599b2a559cce58abc80c.Text
    End Sub

    ''' <summary>
    ''' ComboBox.Text returns the typed text for an editable box, or the selected item's display
    ''' text otherwise. Picking an item shown as "North" stores "North", not its position.
    ''' </summary>
    Private Sub c48387260b71a942d708340eacfa2b681(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb621ed541e95775a37b63b5b80f9b354.GotFocus
        OldValue = "" & cb621ed541e95775a37b63b5b80f9b354.Text
    End Sub

    Private Sub cdceef5395c4a71f1028377d190782ce8(ByVal sender As Object, ByVal e As System.EventArgs) Handles c3cb2f6303b70cb2611ca26bb8c10c77b.GotFocus
        OldValue = "" & c3cb2f6303b70cb2611ca26bb8c10c77b.Text
    End Sub

    Private Sub c49a8faf48d844c28e1b21f61e7b05391(ByVal sender As Object, ByVal e As System.EventArgs) Handles c992ed520f7345f8894c539387eb18b2f.GotFocus
        OldValue = "" & c992ed520f7345f8894c539387eb18b2f.Text
    End Sub

    Private Sub cff71c3cd65ea5d4cc9f457f14752904e(ByVal sender As Object, ByVal e As System.EventArgs) Handles ce0093949bae27159b4396824aac4d889.GotFocus
        OldValue = "" & ce0093949bae27159b4396824aac4d889.Text
    End Sub

    ''' <summary>
    ''' KeyDown is raised before the key's character is inserted, so when the helper is called the
    ''' box still holds the text it had before this key.
    ''' </summary>
    Private Sub cfb4c7c3a3eb9939f72dfe7ad81017004(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c925734ea5c216ecf18a4aaa696831eaf.KeyDown
        RestoreTextOnEscape(c925734ea5c216ecf18a4aaa696831eaf, e)

    End Sub

    ''' <summary>
    ''' Handlers in this group differ only in the field they name. When copying one for a new field,
    ''' change both the Handles target and the argument; otherwise the key presses of one box act on
    ''' another.
    ''' </summary>
    Private Sub caa68300b12fafa8ca8204f466a9d49c4(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cc73ece06d27336210f4b08e2b383f175.KeyDown
        RestoreTextOnEscape(cc73ece06d27336210f4b08e2b383f175, e)

    End Sub

    Private Sub cd29aaf97d02eb2ffc5f852b2a343eab5(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ca92b9d4fbb20a637b0bfc2f27456887e.KeyDown
        RestoreTextOnEscape(ca92b9d4fbb20a637b0bfc2f27456887e, e)

    End Sub

    Private Sub ce479c13767a1dbea3e9f095826bf4938(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c03b846222cbdbca86fd312e3388ebbd8.KeyDown
        RestoreTextOnEscape(c03b846222cbdbca86fd312e3388ebbd8, e)

    End Sub

    Private Sub cac4c9d91d88fc9202c3da049c833e61d(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c75be9af9ee554bcc864a2e9c21e5b4ff.KeyDown
        RestoreTextOnEscape(c75be9af9ee554bcc864a2e9c21e5b4ff, e)

    End Sub

    Private Sub ccf96165eb46c893b10903fc84b6806a8(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c7068be09512fd9f7311de38aa97d8629.KeyDown
        RestoreTextOnEscape(c7068be09512fd9f7311de38aa97d8629, e)

    End Sub

    Private Sub c7cd17461314e41fb5b21684fb31d3899(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c13a48c7b21bdfd7ce11b6fc6084c11a9.KeyDown
        RestoreTextOnEscape(c13a48c7b21bdfd7ce11b6fc6084c11a9, e)

    End Sub

    Private Sub ca46910bad2c976bc09f55e36bcb32513(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c335da8495c49607729042ec91876cfdb.KeyDown
        RestoreTextOnEscape(c335da8495c49607729042ec91876cfdb, e)

    End Sub

    Private Sub c93d7ec38e3d9725b5930bc978798bbc6(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c44d28c87455182df39f59268a51cc9ee.KeyDown
        RestoreTextOnEscape(c44d28c87455182df39f59268a51cc9ee, e)

    End Sub

    Private Sub c4385d0b029de74f8cd753e1f3cae5bf9(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c98b92358f86e8433f8696f9a955275f5.KeyDown
        RestoreTextOnEscape(c98b92358f86e8433f8696f9a955275f5, e)

    End Sub

    Private Sub c1fe5e4cca32fab9843d648644683a9b0(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cfbebf8bb60146707f92897c0d423d6d5.KeyDown
        RestoreTextOnEscape(cfbebf8bb60146707f92897c0d423d6d5, e)

    End Sub

    ''' <summary>
    ''' Each KeyDown handler is bound through its own Handles clause to a single control. A new
    ''' field therefore needs its own handler with a Handles clause naming it; none of these
    ''' handlers picks up extra controls.
    ''' </summary>
    Private Sub c6a421a7c66e92c40a0945b94c0fbbb0b(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cce1aac2c3a375f29ac22e094f8b9bd32.KeyDown
        RestoreTextOnEscape(cce1aac2c3a375f29ac22e094f8b9bd32, e)

    End Sub

    Private Sub c26512b14675e5033f589bd3ee3f899b1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cd32be723c5249226ee469d353248108c.KeyDown
        RestoreTextOnEscape(cd32be723c5249226ee469d353248108c, e)

    End Sub

    Private Sub c3bdc9d53ca5368698833c5a6f47fc177(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2e3941a440fff32e35900bdb818ad8b4.KeyDown
        RestoreTextOnEscape(c2e3941a440fff32e35900bdb818ad8b4, e)

    End Sub

    Private Sub c68da424d32b5ceb9467b6c725c8b4892(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ccd84e71ca9549ec5d34c3475424df077.KeyDown
        RestoreTextOnEscape(ccd84e71ca9549ec5d34c3475424df077, e)

    End Sub

    Private Sub cbf946d021669cba2a098927b367934f3(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cc15da071fd2c599b2a559cce58abc80c.KeyDown
        RestoreTextOnEscape(cc15da071fd2c599b2a559cce58abc80c, e)

    End Sub

    ''' <summary>
    ''' Kept on the text helper to match the Text capture in its GotFocus handler. Moving only one
    ''' of the two to the index form would leave the saved value and the helper working in different
    ''' forms.
    ''' </summary>
    Private Sub cb0cfc3f4dd0e283a2e000ca8f0be13d2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb621ed541e95775a37b63b5b80f9b354.KeyDown
        RestoreTextOnEscape(cb621ed541e95775a37b63b5b80f9b354, e)

    End Sub

    Private Sub c4ae90a2a15da1ea5ac2d4c420333e96c(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c3cb2f6303b70cb2611ca26bb8c10c77b.KeyDown
        RestoreTextOnEscape(c3cb2f6303b70cb2611ca26bb8c10c77b, e)

    End Sub

    Private Sub ca2dd655f02e538d91a5327bccc73b87c(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c992ed520f7345f8894c539387eb18b2f.KeyDown
        RestoreTextOnEscape(c992ed520f7345f8894c539387eb18b2f, e)

    End Sub

    Private Sub c7bd046884a3607e340afd5fd92b11c88(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ce0093949bae27159b4396824aac4d889.KeyDown
        RestoreTextOnEscape(ce0093949bae27159b4396824aac4d889, e)

    End Sub

    Private Sub c91c0a2232a3427ee9283ac4a5265075f(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c8c29fc356218ad9ed9472ca5ddb21abf.KeyDown
        RestoreTextOnEscape(c8c29fc356218ad9ed9472ca5ddb21abf, e)

    End Sub

    Private Sub cf629a631a11650a033f5d3c788ee3858(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c912a976fa2afc1917379e0569f08acb2.KeyDown
        RestoreTextOnEscape(c912a976fa2afc1917379e0569f08acb2, e)

    End Sub

    Private Sub cae8d0345614c296cde7392e548cb6208(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles c172885795715f1c8bc2c0065a10f27cb.MaskInputRejected
    End Sub
    Private Sub ccde966a8d56f110483fa3694d267010f(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c172885795715f1c8bc2c0065a10f27cb.KeyDown
        RestoreTextOnEscape(c172885795715f1c8bc2c0065a10f27cb, e)
    End Sub

    ''' <summary>
    ''' The argument is the field itself, and e arrives from that same field through the Handles
    ''' clause, so the control and the key event the helper receives always describe one control.
    ''' </summary>
    Private Sub ce11f767a22d2403dc5d96cb62edf57fb(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c9d3c9fcbb17f25776cb81b2d2c428334.KeyDown
        RestoreTextOnEscape(c9d3c9fcbb17f25776cb81b2d2c428334, e)

    End Sub

    Private Sub c043c6a1da043f4d1a3338de466b5f2cf(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c347c1635ee859e3d71d3db48b444621f.KeyDown
        RestoreTextOnEscape(c347c1635ee859e3d71d3db48b444621f, e)

    End Sub

    Private Sub c73837c95b6e6300d3969f1cccd60d66a(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cad5224780b928b52ae1c1057f748d946.KeyDown
        RestoreTextOnEscape(cad5224780b928b52ae1c1057f748d946, e)

    End Sub

    Private Sub c97c329c7f430315c24591411e219e3cf(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cdb46d695c82ee271f68f3b4ab0d9d132.KeyDown
        RestoreTextOnEscape(cdb46d695c82ee271f68f3b4ab0d9d132, e)

    End Sub

    ''' <summary>
    ''' It always forwards c509bc69ffe4396359569030421dccd61 rather than sender, so attaching it to
    ''' any other control would still make the helper act on c509bc69ffe4396359569030421dccd61.
    ''' </summary>
    Private Sub cdacf320702df066c6a181b544370b9c9(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c509bc69ffe4396359569030421dccd61.KeyDown
        RestoreTextOnEscape(c509bc69ffe4396359569030421dccd61, e)

    End Sub

    ''' <summary>
    ''' Same rule as the handler above: it always acts on c3a0574cba669a998a856c7b3fe76f833 rather
    ''' than on sender.
    ''' </summary>
    Private Sub cdd5ef45c2d0bdc52e79100490bc05912(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c3a0574cba669a998a856c7b3fe76f833.KeyDown
        RestoreTextOnEscape(c3a0574cba669a998a856c7b3fe76f833, e)

    End Sub

    Private Sub c09a577ee7cc2e93d390fb5b6755731f6(ByVal sender As Object, ByVal e As System.Windows.Forms.MaskInputRejectedEventArgs) Handles cb12134e4680eb3b0d5160aa7d8f176bd.MaskInputRejected
    End Sub
    Private Sub cc911294503d8699b6cc9041e93b8609c(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cb12134e4680eb3b0d5160aa7d8f176bd.KeyDown
        RestoreTextOnEscape(cb12134e4680eb3b0d5160aa7d8f176bd, e)
    End Sub

    Private Sub c1b0fb9b0d84519f985a38b9135505568(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2bd1e7507c91a682f3e096de664765fb.KeyDown
        RestoreTextOnEscape(c2bd1e7507c91a682f3e096de664765fb, e)

    End Sub

    Private Sub c94c5b2fcf02ddd40e6cd950a889d1480(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c8dee520d7bd7300d8ef2135d83876b3f.KeyDown
        RestoreTextOnEscape(c8dee520d7bd7300d8ef2135d83876b3f, e)

    End Sub

    Private Sub cf32210ffa9ac8c02dc38d1834aac1dbf(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cdbf4841d2428706e39d1870c9b6fb83a.KeyDown
        RestoreTextOnEscape(cdbf4841d2428706e39d1870c9b6fb83a, e)

    End Sub

    Private Sub c63f4e40837f3dfddda256537debcb1d3(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cfd49960ab9c4ee650f3ddeff9fe6e84d.KeyDown
        RestoreTextOnEscape(cfd49960ab9c4ee650f3ddeff9fe6e84d, e)

    End Sub

    Private Sub ca8b50b68d3b02b9853ada42ea2b484a5(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c69bd428ff565aa862030af8a4acbd4e1.KeyDown
        RestoreTextOnEscape(c69bd428ff565aa862030af8a4acbd4e1, e)

    End Sub

    Private Sub c4160885c73f04cdaef1cd904e9e968b1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cf99956ac4c6a7f094aad9e69d65c35eb.KeyDown
        RestoreTextOnEscape(cf99956ac4c6a7f094aad9e69d65c35eb, e)

    End Sub

    Private Sub c220fac0cd99d7b6a384a3bc2fda2d955(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c189e8237191bb090a0c82259566664d6.KeyDown
        RestoreTextOnEscape(c189e8237191bb090a0c82259566664d6, e)

    End Sub

    ''' <summary>
    ''' Although this control is a ComboBox, it goes to the text helper, so its handling works from
    ''' the displayed text rather than SelectedIndex. This sets it apart from the three combo boxes
    ''' routed to RestoreIndexOnEscape.
    ''' </summary>
    Private Sub cdbd4c34ae4da24a041af96eff2ef8cb9(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbfe3539faca313942413b911e37d5251.KeyDown
        RestoreTextOnEscape(cbfe3539faca313942413b911e37d5251, e)

    End Sub

    Private Sub c5ee13ceb87825c84705c2a128e62b06e(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c7b144a161865b76c649456b302c26810.KeyDown
        RestoreTextOnEscape(c7b144a161865b76c649456b302c26810, e)

    End Sub

    ''' <summary>
    ''' It always passes c33348d5776c694000eaf1027e7bdf961, whichever control raised the event.
    ''' </summary>
    Private Sub c7e013062364ab4a8f2e53f98a24862d9(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c33348d5776c694000eaf1027e7bdf961.KeyDown
        RestoreTextOnEscape(c33348d5776c694000eaf1027e7bdf961, e)

    End Sub

    ''' <summary>
    ''' It always passes c29aea637187cf9c7ada714f97cb395d8 rather than sender.
    ''' </summary>
    Private Sub c139bd49a36550a1d1c8689e5a553db9b(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c29aea637187cf9c7ada714f97cb395d8.KeyDown
        RestoreTextOnEscape(c29aea637187cf9c7ada714f97cb395d8, e)

    End Sub


End Class
