Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ' 0: a field selects its whole text when entered. presentstr: the text it had then.
    Private ClickasSelectAll As Integer
    ''' <summary>
    ''' ClickasSelectAll has no initializer, so as an Integer it starts at 0, and select-on-entry
    ''' applies to every field that checks it until some other value is assigned. presentstr starts
    ''' as "", so code that reads it before any field has been focused gets an empty string and not
    ''' Nothing.
    ''' </summary>
    Private presentstr As String = ""

    ''' <summary>
    ''' Each control is declared WithEvents because the handlers below attach to it through Handles
    ''' clauses, and a Handles clause compiles only against a WithEvents field. Removing WithEvents
    ''' from one declaration breaks every handler that names that control.
    ''' </summary>
    Friend WithEvents ClientName As System.Windows.Forms.TextBox
    Friend WithEvents AttorneyName As System.Windows.Forms.TextBox
    Friend WithEvents CaseName As System.Windows.Forms.TextBox
    Friend WithEvents SCACERTIFYBY As System.Windows.Forms.TextBox
    Friend WithEvents SCACLNAME As System.Windows.Forms.TextBox
    Friend WithEvents SCANOTE As System.Windows.Forms.TextBox
    Friend WithEvents SCACMD As System.Windows.Forms.TextBox
    Friend WithEvents SCACMN As System.Windows.Forms.TextBox
    Friend WithEvents SCADVR As System.Windows.Forms.TextBox
    Friend WithEvents SCADFR As System.Windows.Forms.TextBox
    Friend WithEvents SCACITY As System.Windows.Forms.TextBox
    Friend WithEvents SCASTATE As System.Windows.Forms.TextBox
    Friend WithEvents SCARESPONCE As System.Windows.Forms.TextBox
    Friend WithEvents CASENAME_DOER As System.Windows.Forms.TextBox
    Friend WithEvents CASENAME_ALIAS As System.Windows.Forms.TextBox
    ''' <summary>
    ''' CBPLC_TXT and the CBNewAdd combo boxes store SelectedIndex in presentstr when focused. For
    ''' these fields presentstr holds a list position, while for the text boxes it holds text.
    ''' </summary>
    Friend WithEvents CBPLC_TXT As System.Windows.Forms.ComboBox
    Friend WithEvents SCATIME As System.Windows.Forms.TextBox
    Friend WithEvents SCAREQUESTTIME As System.Windows.Forms.TextBox
    Friend WithEvents OUTTIME As System.Windows.Forms.TextBox
    Friend WithEvents SCARETURNTIME As System.Windows.Forms.TextBox
    Friend WithEvents SCAMH As System.Windows.Forms.TextBox
    Friend WithEvents SCAWEIGHT As System.Windows.Forms.TextBox
    Friend WithEvents SCUSERNAME As System.Windows.Forms.TextBox
    Friend WithEvents SCADESCRIPTION As System.Windows.Forms.TextBox
    Friend WithEvents DocomentLink As System.Windows.Forms.TextBox
    Friend WithEvents SCAPREPAREWHERE As System.Windows.Forms.TextBox
    Friend WithEvents VALUVIA As System.Windows.Forms.TextBox
    Friend WithEvents VALUREF As System.Windows.Forms.TextBox
    Friend WithEvents CBNewAdd3 As System.Windows.Forms.ComboBox
    Friend WithEvents NewAdd1_TXT As System.Windows.Forms.TextBox
    Friend WithEvents NewAdd2_TXT As System.Windows.Forms.TextBox
    Friend WithEvents NewAdd3_TXT As System.Windows.Forms.TextBox
    Friend WithEvents CBNewAdd4 As System.Windows.Forms.ComboBox
    Friend WithEvents CBNewAdd5 As System.Windows.Forms.ComboBox
    Friend WithEvents CBNewAdd6 As System.Windows.Forms.ComboBox
    Friend WithEvents NewAdd4_TXT As System.Windows.Forms.TextBox
    Friend WithEvents CBNewAdd7 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Validated fires only after Validating finishes without cancelling, so the error icon is
    ''' removed only once the value has been accepted. Passing "" to SetError is how ErrorProvider
    ''' hides the icon.
    ''' </summary>
    Private Sub ClientName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClientName.Validated
        Me.ProjectInfoErrProvider.SetError(Me.ClientName, "")
    End Sub

    Private Sub AttorneyName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttorneyName.Validated
        ' This follows the same rule as ClientName: the error icon for AttorneyName disappears
        ' only once its value has passed validation.
        Me.ProjectInfoErrProvider.SetError(Me.AttorneyName, "")
    End Sub

    Private Sub CaseName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaseName.Validated
        Me.ProjectInfoErrProvider.SetError(Me.CaseName, "")
    End Sub

    Private Sub SCACERTIFYBY_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCACERTIFYBY.Validated
        Me.ProjectInfoErrProvider.SetError(Me.SCACERTIFYBY, "")
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if some code attaches it with
    ''' AddHandler. The SCARECEIVEDATE, SCANAME, SCACZP and SCAREQUESTDATE handlers and the
    ''' CDS_ACCT_TXT TextChanged handler are declared the same way.
    ''' </summary>
    Private Sub SCANAME_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ProjectInfoErrProvider.SetError(Me.SCANAME, "")
    End Sub

    ''' <summary>
    ''' Like SCANAME_Validated, this has no Handles clause, so the icon is cleared only while the
    ''' handler is attached elsewhere.
    ''' </summary>
    Private Sub SCARECEIVEDATE_Validated(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ProjectInfoErrProvider.SetError(Me.SCARECEIVEDATE, "")
    End Sub

    ''' <summary>
    ''' Without a Handles clause, this cleaning runs only while the handler is attached with
    ''' AddHandler. When it is not attached, CDS_ACCT_TXT accepts text without passing it through
    ''' ValidAccountvb.
    ''' </summary>
    Private Sub CDS_ACCT_TXT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Assigning Text inside its own TextChanged handler raises TextChanged again.
        ' ValidAccountvb must therefore return already cleaned text unchanged, or this handler
        ' keeps re-entering itself. The leading "" turns a Nothing result into an empty string.
        CDS_ACCT_TXT.Text = "" & InputValidator.ValidAccountvb(CDS_ACCT_TXT.Text)

    End Sub

    ''' <summary>
    ''' Text fields share one pattern. When ClickasSelectAll is 0, the whole text is selected so
    ''' typing replaces it. Then the value on entry is saved in presentstr. Every field writes the
    ''' same presentstr, so it only ever holds the value of the field focused last.
    ''' </summary>
    Private Sub SCACLNAME_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCACLNAME.GotFocus
        ' Suppose SCACLNAME holds "Smith" and ClickasSelectAll is 0. All five characters are
        ' selected on entry, so typing "J" leaves just "J". With any other value nothing is
        ' forced, and the "J" goes wherever the TextBox caret already is.
        If (ClickasSelectAll = 0) Then
            SCACLNAME.SelectAll()
        End If
        ' Prefixing "" makes the stored value an empty string rather than Nothing if Text is
        ' Nothing.
        presentstr = "" + SCACLNAME.Text
    End Sub

    ''' <summary>
    ''' SelectAll only changes the selection and not Text, so the order of the two steps does not
    ''' affect what presentstr captures. It records the note as it stood before any keystroke in
    ''' this visit.
    ''' </summary>
    Private Sub SCANOTE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCANOTE.GotFocus
        If (ClickasSelectAll = 0) Then
            SCANOTE.SelectAll()
        End If
        presentstr = "" + SCANOTE.Text
    End Sub

    Private Sub SCACMD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCACMD.GotFocus
        If (ClickasSelectAll = 0) Then
            SCACMD.SelectAll()
        End If
        presentstr = "" + SCACMD.Text
    End Sub

    Private Sub SCACMN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCACMN.GotFocus
        If (ClickasSelectAll = 0) Then
            SCACMN.SelectAll()
        End If
        presentstr = "" + SCACMN.Text
    End Sub

    Private Sub SCADVR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCADVR.GotFocus
        If (ClickasSelectAll = 0) Then
            SCADVR.SelectAll()
        End If
        presentstr = "" + SCADVR.Text
    End Sub

    ''' <summary>
    ''' ClientName also has a Validated handler above. Its captured entry value and its error icon
    ''' are kept by separate handlers and do not depend on each other.
    ''' </summary>
    Private Sub ClientName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClientName.GotFocus
        If (ClickasSelectAll = 0) Then
            ClientName.SelectAll()
        End If
        presentstr = "" + ClientName.Text
    End Sub

    Private Sub AttorneyName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttorneyName.GotFocus
        If (ClickasSelectAll = 0) Then
            AttorneyName.SelectAll()
        End If
        presentstr = "" + AttorneyName.Text
    End Sub

    Private Sub CaseName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaseName.GotFocus
        If (ClickasSelectAll = 0) Then
            CaseName.SelectAll()
        End If
        presentstr = "" + CaseName.Text
    End Sub

    Private Sub SCACERTIFYBY_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCACERTIFYBY.GotFocus
        If (ClickasSelectAll = 0) Then
            SCACERTIFYBY.SelectAll()
        End If
        presentstr = "" + SCACERTIFYBY.Text
    End Sub

    ''' <summary>
    ''' SCANAME's focus handler has no Handles clause, unlike its neighbours. Until it is attached,
    ''' focusing SCANAME leaves presentstr with the previous field's value.
    ''' </summary>
    Private Sub SCANAME_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If (ClickasSelectAll = 0) Then
            SCANAME.SelectAll()
        End If
        presentstr = "" + SCANAME.Text
    End Sub

    ''' <summary>
    ''' SCARECEIVEDATE has no Handles clause either, so its select-on-entry and capture happen only
    ''' if the handler is attached elsewhere.
    ''' </summary>
    Private Sub SCARECEIVEDATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If (ClickasSelectAll = 0) Then
            SCARECEIVEDATE.SelectAll()
        End If
        presentstr = "" + SCARECEIVEDATE.Text
    End Sub

    Private Sub SCADFR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCADFR.GotFocus
        If (ClickasSelectAll = 0) Then
            SCADFR.SelectAll()
        End If
        presentstr = "" + SCADFR.Text
    End Sub

    Private Sub SCACITY_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCACITY.GotFocus
        If (ClickasSelectAll = 0) Then
            SCACITY.SelectAll()
        End If
        presentstr = "" + SCACITY.Text
    End Sub

    Private Sub SCASTATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCASTATE.GotFocus
        If (ClickasSelectAll = 0) Then
            SCASTATE.SelectAll()
        End If
        presentstr = "" + SCASTATE.Text
    End Sub

    Private Sub SCARESPONCE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCARESPONCE.GotFocus
        If (ClickasSelectAll = 0) Then
            SCARESPONCE.SelectAll()
        End If
        presentstr = "" + SCARESPONCE.Text
    End Sub

    ''' <summary>
    ''' SCACZP_GotFocus is not bound by Handles. Its selection and capture therefore depend on an
    ''' AddHandler call.
    ''' </summary>
    Private Sub SCACZP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If (ClickasSelectAll = 0) Then
            SCACZP.SelectAll()
        End If
        presentstr = "" + SCACZP.Text
    End Sub

    ''' <summary>
    ''' SCAREQUESTDATE_GotFocus is likewise unbound. Note that the time field SCAREQUESTTIME below
    ''' is a different control, and its handlers are bound.
    ''' </summary>
    Private Sub SCAREQUESTDATE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If (ClickasSelectAll = 0) Then
            SCAREQUESTDATE.SelectAll()
        End If
        presentstr = "" + SCAREQUESTDATE.Text
    End Sub

    ''' <summary>
    ''' Keystrokes go to the shared ListfromdateTextBox helper together with the event args.
    ''' Anything the helper sets on e, such as Handled or SuppressKeyPress, applies to this
    ''' keystroke.
    ''' </summary>
    Private Sub CASENAME_DOER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CASENAME_DOER.KeyDown
        ' The control itself is passed rather than sender. The helper therefore acts on
        ' CASENAME_DOER even if this handler were also attached to another control. CASENAME_DOER
        ' and CASENAME_ALIAS have no GotFocus handler in this class, so presentstr keeps the
        ' previous field's value while they have focus.
        ListfromdateTextBox(CASENAME_DOER, e)
    End Sub

    Private Sub CASENAME_ALIAS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CASENAME_ALIAS.KeyDown
        ListfromdateTextBox(CASENAME_ALIAS, e)
    End Sub

    ''' <summary>
    ''' Unlike the text fields, this dropdown records its selected index rather than its text, and
    ''' it selects nothing on focus.
    ''' </summary>
    Private Sub CBPLC_TXT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBPLC_TXT.GotFocus
        ' presentstr is a String, so assigning the Integer SelectedIndex relies on implicit
        ' conversion. For example, index 2 is stored as "2". Code that later compares presentstr
        ' for this list must use that numeric text, not the item's caption.
        If (ClickasSelectAll = 0) Then
            ' The index is recorded only when ClickasSelectAll is 0. Otherwise presentstr keeps
            ' whatever the previously focused field stored there.
            presentstr = CBPLC_TXT.SelectedIndex
        End If
    End Sub

    ''' <summary>
    ''' Dropdowns route their keys to ExpandRiboxwhenBackspace instead of the helper used by the
    ''' text fields.
    ''' </summary>
    Private Sub CBPLC_TXT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBPLC_TXT.KeyDown
        ' Within ExpandRiboxwhenBackspace only the Backspace key has any effect, so every other
        ' key reaches CBPLC_TXT exactly as typed.
        ExpandRiboxwhenBackspace(CBPLC_TXT, e)
    End Sub


    ''' <summary>
    ''' SCATIME, SCAREQUESTTIME and OUTTIME only record their value and never select the text,
    ''' whatever ClickasSelectAll is.
    ''' </summary>
    Private Sub SCATIME_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCATIME.GotFocus
        ' No selection is forced here, so whatever the TextBox selects on entry stays as it is.
        ' Only the captured value is common to all text fields.
        presentstr = "" + SCATIME.Text
    End Sub

    Private Sub SCATIME_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SCATIME.KeyDown
        ' Time fields share ListfromdateTextBox with the plain text fields, so any key handling
        ' added to that helper also applies to SCATIME.
        ListfromdateTextBox(SCATIME, e)
    End Sub

    Private Sub SCAREQUESTTIME_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCAREQUESTTIME.GotFocus
        presentstr = "" + SCAREQUESTTIME.Text
    End Sub

    Private Sub SCAREQUESTTIME_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SCAREQUESTTIME.KeyDown
        ListfromdateTextBox(SCAREQUESTTIME, e)
    End Sub

    Private Sub OUTTIME_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles OUTTIME.GotFocus
        presentstr = "" + OUTTIME.Text
    End Sub

    Private Sub OUTTIME_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles OUTTIME.KeyDown
        ListfromdateTextBox(OUTTIME, e)
    End Sub

    ''' <summary>
    ''' Unlike the other time fields, SCARETURNTIME selects its text on focus when ClickasSelectAll
    ''' is 0.
    ''' </summary>
    Private Sub SCARETURNTIME_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCARETURNTIME.GotFocus
        If (ClickasSelectAll = 0) Then
            SCARETURNTIME.SelectAll()
        End If
        presentstr = "" + SCARETURNTIME.Text
    End Sub

    Private Sub SCARETURNTIME_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SCARETURNTIME.KeyDown
        ListfromdateTextBox(SCARETURNTIME, e)
    End Sub

    ''' <summary>
    ''' SCAMH, SCAWEIGHT, SCUSERNAME, SCADESCRIPTION and SCAPREPAREWHERE combine both behaviours.
    ''' GotFocus applies select-on-entry and captures the value, and KeyDown forwards to
    ''' ListfromdateTextBox.
    ''' </summary>
    Private Sub SCAMH_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCAMH.GotFocus
        If (ClickasSelectAll = 0) Then
            SCAMH.SelectAll()
        End If
        presentstr = "" + SCAMH.Text
    End Sub

    Private Sub SCAMH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SCAMH.KeyDown
        ListfromdateTextBox(SCAMH, e)
    End Sub

    Private Sub SCAWEIGHT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCAWEIGHT.GotFocus
        If (ClickasSelectAll = 0) Then
            SCAWEIGHT.SelectAll()
        End If
        presentstr = "" + SCAWEIGHT.Text
    End Sub

    Private Sub SCAWEIGHT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SCAWEIGHT.KeyDown
        ListfromdateTextBox(SCAWEIGHT, e)
    End Sub

    Private Sub SCUSERNAME_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCUSERNAME.GotFocus
        If (ClickasSelectAll = 0) Then
            SCUSERNAME.SelectAll()
        End If
        presentstr = "" + SCUSERNAME.Text
    End Sub

    Private Sub SCUSERNAME_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SCUSERNAME.KeyDown
        ListfromdateTextBox(SCUSERNAME, e)
    End Sub

    Private Sub SCADESCRIPTION_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCADESCRIPTION.GotFocus
        If (ClickasSelectAll = 0) Then
            SCADESCRIPTION.SelectAll()
        End If
        presentstr = "" + SCADESCRIPTION.Text
    End Sub

    Private Sub SCADESCRIPTION_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SCADESCRIPTION.KeyDown
        ListfromdateTextBox(SCADESCRIPTION, e)
    End Sub


    ''' <summary>
    ''' DocomentLink, VALUVIA and VALUREF also only record their value on focus, with no text
    ''' selection.
    ''' </summary>
    Private Sub DocomentLink_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DocomentLink.GotFocus
        ' Because nothing is selected on entry, typing into DocomentLink adds to its existing text
        ' instead of replacing it.
        presentstr = "" + DocomentLink.Text
    End Sub

    Private Sub DocomentLink_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DocomentLink.KeyDown
        ListfromdateTextBox(DocomentLink, e)
    End Sub

    Private Sub SCAPREPAREWHERE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles SCAPREPAREWHERE.GotFocus
        If (ClickasSelectAll = 0) Then
            SCAPREPAREWHERE.SelectAll()
        End If
        presentstr = "" + SCAPREPAREWHERE.Text
    End Sub

    Private Sub SCAPREPAREWHERE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SCAPREPAREWHERE.KeyDown
        ListfromdateTextBox(SCAPREPAREWHERE, e)
    End Sub

    Private Sub VALUVIA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles VALUVIA.GotFocus
        presentstr = "" + VALUVIA.Text
    End Sub

    Private Sub VALUVIA_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VALUVIA.KeyDown
        ListfromdateTextBox(VALUVIA, e)
    End Sub

    Private Sub VALUREF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles VALUREF.GotFocus
        presentstr = "" + VALUREF.Text
    End Sub

    Private Sub VALUREF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles VALUREF.KeyDown
        ListfromdateTextBox(VALUREF, e)
    End Sub

    ''' <summary>
    ''' Unlike CBPLC_TXT, this capture does not check ClickasSelectAll, so it happens on every
    ''' focus.
    ''' </summary>
    Private Sub CBNewAdd3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBNewAdd3.GotFocus
        ' SelectedIndex is -1 when no item is chosen, so presentstr holds a list position here,
        ' not the displayed text.
        presentstr = CBNewAdd3.SelectedIndex
    End Sub

    ''' <summary>
    ''' Backspace in CBNewAdd3 opens its list through the shared helper. The key is not consumed
    ''' there, so the combo box still receives it.
    ''' </summary>
    Private Sub CBNewAdd3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBNewAdd3.KeyDown
        ExpandRiboxwhenBackspace(CBNewAdd3, e)
    End Sub

    ''' <summary>
    ''' NewAdd1_TXT to NewAdd4_TXT only forward their keys. With no GotFocus capture of their own,
    ''' presentstr still holds the value of the field focused before them while they are being
    ''' edited.
    ''' </summary>
    Private Sub NewAdd1_TXT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NewAdd1_TXT.KeyDown
        ListfromdateTextBox(NewAdd1_TXT, e)
    End Sub

    Private Sub NewAdd2_TXT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NewAdd2_TXT.KeyDown
        ListfromdateTextBox(NewAdd2_TXT, e)
    End Sub

    Private Sub NewAdd3_TXT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NewAdd3_TXT.KeyDown
        ListfromdateTextBox(NewAdd3_TXT, e)
    End Sub


    ''' <summary>
    ''' CBNewAdd4 to CBNewAdd7 record their index on every focus, with no ClickasSelectAll check,
    ''' unlike CBPLC_TXT.
    ''' </summary>
    Private Sub CBNewAdd4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBNewAdd4.GotFocus
        ' This assignment is unconditional, so once CBNewAdd4 has focus presentstr always reflects
        ' it. For example, the first item gives "0".
        presentstr = CBNewAdd4.SelectedIndex
    End Sub

    Private Sub CBNewAdd4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBNewAdd4.KeyDown
        ExpandRiboxwhenBackspace(CBNewAdd4, e)
    End Sub

    Private Sub CBNewAdd5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBNewAdd5.GotFocus
        ' CBNewAdd5 follows the same index capture as CBNewAdd4, converted to text through the
        ' String field.
        presentstr = CBNewAdd5.SelectedIndex
    End Sub

    Private Sub CBNewAdd5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBNewAdd5.KeyDown
        ExpandRiboxwhenBackspace(CBNewAdd5, e)
    End Sub

    Private Sub CBNewAdd6_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBNewAdd6.GotFocus
        ' CBNewAdd6 stores its index the same way. Its KeyDown handler below pairs it with the
        ' Backspace helper.
        presentstr = CBNewAdd6.SelectedIndex
    End Sub

    Private Sub CBNewAdd6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBNewAdd6.KeyDown
        ExpandRiboxwhenBackspace(CBNewAdd6, e)
    End Sub

    Private Sub NewAdd4_TXT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles NewAdd4_TXT.KeyDown
        ListfromdateTextBox(NewAdd4_TXT, e)
    End Sub

    ''' <summary>
    ''' CBNewAdd7 records its index like the other lists. However, no KeyDown handler here routes
    ''' its Backspace to ExpandRiboxwhenBackspace, so its list does not open from that key through
    ''' this code.
    ''' </summary>
    Private Sub CBNewAdd7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBNewAdd7.GotFocus
        presentstr = CBNewAdd7.SelectedIndex
    End Sub

    ' Enter in a text field moves on to the next field.
    Private Sub ListfromdateTextBox(ByVal field As Control, ByVal e As KeyEventArgs)
        ' This wrapper adds no logic of its own, so the result for every text field rests on
        ' handlekeys. The parameter is typed as Control rather than TextBox, so any control can be
        ' passed through the same path.
        handlekeys(field, e)
    End Sub

    ' Backspace in a list field opens its list.
    Private Sub ExpandRiboxwhenBackspace(ByVal field As ComboBox, ByVal e As KeyEventArgs)
        ' e is not marked handled, so after the list opens the ComboBox still processes the
        ' Backspace itself. Setting DroppedDown to True while the list is already open leaves it
        ' open.
        If e.KeyCode = Keys.Back Then field.DroppedDown = True
    End Sub

End Class
