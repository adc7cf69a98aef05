' Lets the user drag each person-detail text box together with its caption label, and, in
' customise mode, rename a caption by double-clicking it. A left-button press on a box passes the
' box and its label to MouseDownForDrag. Later move and release events go to MouseMoveForDrag and
' MouseUpForDrag only while the form's StartMouseDownForDragging flag is set. Caption edits are
' gated by blnCustomiseMode. They prompt until the reply is non-blank, trim it, cut it to 15
' characters, and then re-place the label 5 pixels left of its box.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraReports.UI
Imports DevExpress.Data.Filtering

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declaring these fields WithEvents is what lets the Handles clauses below attach to them.
    ''' Each text box is passed to the drag helpers together with the label that shares its name
    ''' stem, so the two move as a pair.
    ''' </summary>
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents txtMother As System.Windows.Forms.TextBox
    Friend WithEvents lblMother As System.Windows.Forms.Label
    Friend WithEvents txtFather As System.Windows.Forms.TextBox
    Friend WithEvents lblFather As System.Windows.Forms.Label
    Friend WithEvents txtBirthday As System.Windows.Forms.TextBox
    Friend WithEvents lblBirthday As System.Windows.Forms.Label
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents txtDeathDate As System.Windows.Forms.TextBox
    Friend WithEvents lblDeathDate As System.Windows.Forms.Label
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents txtTemp As System.Windows.Forms.TextBox

#Region " Private storage "


    ''' <summary>
    ''' Only the left button starts a drag. The box and its caption label are handed over together
    ''' so the helper can move both.
    ''' </summary>
    Private Sub txtFirstName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFirstName.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        MouseDownForDrag(txtFirstName, lblFirstName, e)
    End Sub

    ''' <summary>
    ''' A move is forwarded only while StartMouseDownForDragging is set, so moving the pointer over
    ''' the box without a prior left press has no effect.
    ''' </summary>
    Private Sub txtFirstName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFirstName.MouseMove
        If StartMouseDownForDragging Then MouseMoveForDrag(txtFirstName, lblFirstName, e)
    End Sub

    ''' <summary>
    ''' The release is forwarded under the same flag, so a release that began no drag is ignored.
    ''' </summary>
    Private Sub txtFirstName_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFirstName.MouseUp
        If StartMouseDownForDragging Then MouseUpForDrag(txtFirstName, lblFirstName, e)
    End Sub

    ''' <summary>
    ''' Renames the caption label in place. This is only possible during customisation.
    ''' </summary>
    Private Sub lblFirstName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFirstName.DoubleClick
        ' Any error in a later step is skipped and execution continues at the next line. A failing
        ' step therefore leaves the label partly updated instead of raising.
        On Error Resume Next
        ' Outside customise mode the double-click does nothing, so ordinary use cannot change
        ' captions.
        If blnCustomiseMode = False Then Exit Sub
        Dim sNewString As String
        ' The prompt is pre-filled with the current caption, so accepting it unchanged keeps the
        ' same text.
        sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblFirstName.Text)
        ' Blank or whitespace-only replies reopen the prompt. InputBox returns an empty string on
        ' Cancel, so the loop ends only once non-blank text is entered.
        While (Trim(sNewString)) = ""
            sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblFirstName.Text)
        End While
        ' The text is trimmed before the length check, so the 15-character limit applies to the
        ' trimmed result, not to what the user typed.
        sNewString = Trim(sNewString)
        ' Longer captions are cut to their first 15 characters. For example, "Date of Birth
        ' (approx)" (22 characters) becomes "Date of Birth (".
        If Len(sNewString) > 15 Then
            lblFirstName.Text = sNewString.Substring(0, 15)
        Else : lblFirstName.Text = sNewString
        End If
        ' Magically aligns the right edge of the label with the left edge of the text box :)
        lblFirstName.Left = txtFirstName.Left - (lblFirstName.Width + 5)
    End Sub


    ''' <summary>
    ''' Mother's box follows the same press, move and release pattern, paired with lblMother.
    ''' </summary>
    Private Sub txtMother_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMother.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        MouseDownForDrag(txtMother, lblMother, e)
    End Sub

    Private Sub txtMother_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMother.MouseMove
        ' This uses the same StartMouseDownForDragging gate as every other box, so only one shared
        ' flag tracks whether a drag is under way.
        If StartMouseDownForDragging Then MouseMoveForDrag(txtMother, lblMother, e)
    End Sub

    Private Sub txtMother_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMother.MouseUp
        If StartMouseDownForDragging Then MouseUpForDrag(txtMother, lblMother, e)
    End Sub

    ''' <summary>
    ''' Same caption-editing steps as for the first name. The label's new width is used to re-place
    ''' it next to txtMother.
    ''' </summary>
    Private Sub lblMother_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMother.DoubleClick
        On Error Resume Next
        If blnCustomiseMode = False Then Exit Sub
        Dim sNewString As String
        sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblMother.Text)
        While (Trim(sNewString)) = ""
            sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblMother.Text)
        End While
        sNewString = Trim(sNewString)
        ' The 15-character limit is measured after trimming. With the box at Left 120 and a label
        ' 60 wide, the label ends at Left 55, leaving a 5-pixel gap before the box.
        If Len(sNewString) > 15 Then
            lblMother.Text = sNewString.Substring(0, 15)
        Else : lblMother.Text = sNewString
        End If
        ' Magically aligns the right edge of the label with the left edge of the text box :)
        lblMother.Left = txtMother.Left - (lblMother.Width + 5)
    End Sub


    ''' <summary>
    ''' Father's box drags together with lblFather.
    ''' </summary>
    Private Sub txtFather_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFather.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        MouseDownForDrag(txtFather, lblFather, e)
    End Sub

    Private Sub txtFather_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFather.MouseMove
        ' This is forwarded only during a drag started by a left press.
        If StartMouseDownForDragging Then MouseMoveForDrag(txtFather, lblFather, e)
    End Sub

    Private Sub txtFather_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtFather.MouseUp
        If StartMouseDownForDragging Then MouseUpForDrag(txtFather, lblFather, e)
    End Sub

    ''' <summary>
    ''' Renames lblFather in customise mode. A blank or cancelled reply brings the prompt back.
    ''' </summary>
    Private Sub lblFather_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFather.DoubleClick
        On Error Resume Next
        If blnCustomiseMode = False Then Exit Sub
        Dim sNewString As String
        sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblFather.Text)
        While (Trim(sNewString)) = ""
            sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblFather.Text)
        End While
        sNewString = Trim(sNewString)
        ' The truncation happens before re-alignment, so the width used for placement is that of
        ' the final caption.
        If Len(sNewString) > 15 Then
            lblFather.Text = sNewString.Substring(0, 15)
        Else : lblFather.Text = sNewString
        End If
        ' Magically aligns the right edge of the label with the left edge of the text box :)
        lblFather.Left = txtFather.Left - (lblFather.Width + 5)
    End Sub

    ''' <summary>
    ''' Birthday's box drags together with lblBirthday.
    ''' </summary>
    Private Sub txtBirthday_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBirthday.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        MouseDownForDrag(txtBirthday, lblBirthday, e)
    End Sub

    Private Sub txtBirthday_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBirthday.MouseMove
        If StartMouseDownForDragging Then MouseMoveForDrag(txtBirthday, lblBirthday, e)
    End Sub

    Private Sub txtBirthday_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtBirthday.MouseUp
        ' This is forwarded only while the drag flag is set.
        If StartMouseDownForDragging Then MouseUpForDrag(txtBirthday, lblBirthday, e)
    End Sub

    ''' <summary>
    ''' Renames lblBirthday in customise mode, with the same trim, 15-character cap and
    ''' re-alignment.
    ''' </summary>
    Private Sub lblBirthday_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBirthday.DoubleClick
        On Error Resume Next
        If blnCustomiseMode = False Then Exit Sub
        Dim sNewString As String
        sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblBirthday.Text)
        While (Trim(sNewString)) = ""
            sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblBirthday.Text)
        End While
        sNewString = Trim(sNewString)
        ' Text of 15 characters or fewer is kept whole. Only the excess beyond 15 is dropped.
        If Len(sNewString) > 15 Then
            lblBirthday.Text = sNewString.Substring(0, 15)
        Else : lblBirthday.Text = sNewString
        End If
        ' Magically aligns the right edge of the label with the left edge of the text box :)
        lblBirthday.Left = txtBirthday.Left - (lblBirthday.Width + 5)
    End Sub

    ''' <summary>
    ''' Age's box is paired with lblAge for dragging.
    ''' </summary>
    Private Sub txtAge_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAge.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        MouseDownForDrag(txtAge, lblAge, e)
    End Sub

    Private Sub txtAge_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAge.MouseMove
        ' Moves reach the helper only after a left press has set the drag flag.
        If StartMouseDownForDragging Then MouseMoveForDrag(txtAge, lblAge, e)
    End Sub

    Private Sub txtAge_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtAge.MouseUp
        If StartMouseDownForDragging Then MouseUpForDrag(txtAge, lblAge, e)
    End Sub

    ''' <summary>
    ''' Death-date box drags together with lblDeathDate.
    ''' </summary>
    Private Sub txtDeathDate_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDeathDate.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        MouseDownForDrag(txtDeathDate, lblDeathDate, e)
    End Sub

    Private Sub txtDeathDate_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDeathDate.MouseMove
        If StartMouseDownForDragging Then MouseMoveForDrag(txtDeathDate, lblDeathDate, e)
    End Sub

    Private Sub txtDeathDate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDeathDate.MouseUp
        ' A release without an active drag does nothing here.
        If StartMouseDownForDragging Then MouseUpForDrag(txtDeathDate, lblDeathDate, e)
    End Sub

    ''' <summary>
    ''' Renames lblDeathDate in customise mode. The prompt repeats until a non-blank answer is
    ''' given.
    ''' </summary>
    Private Sub lblDeathDate_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDeathDate.DoubleClick
        On Error Resume Next
        If blnCustomiseMode = False Then Exit Sub
        Dim sNewString As String
        sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblDeathDate.Text)
        While (Trim(sNewString)) = ""
            sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblDeathDate.Text)
        End While
        sNewString = Trim(sNewString)
        ' The cap applies to the trimmed text, so surrounding spaces never count toward the 15
        ' characters.
        If Len(sNewString) > 15 Then
            lblDeathDate.Text = sNewString.Substring(0, 15)
        Else : lblDeathDate.Text = sNewString
        End If
        ' Magically aligns the right edge of the label with the left edge of the text box :)
        lblDeathDate.Left = txtDeathDate.Left - (lblDeathDate.Width + 5)
    End Sub

    ''' <summary>
    ''' Last-name box drags together with lblLastName.
    ''' </summary>
    Private Sub txtLastName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLastName.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        MouseDownForDrag(txtLastName, lblLastName, e)
    End Sub

    Private Sub txtLastName_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLastName.MouseMove
        ' Forwarded only while StartMouseDownForDragging is set.
        If StartMouseDownForDragging Then MouseMoveForDrag(txtLastName, lblLastName, e)
    End Sub

    Private Sub txtLastName_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLastName.MouseUp
        If StartMouseDownForDragging Then MouseUpForDrag(txtLastName, lblLastName, e)
    End Sub

    ''' <summary>
    ''' Renames lblLastName in customise mode. Re-placement keeps the label's right edge 5 pixels
    ''' before txtLastName.
    ''' </summary>
    Private Sub lblLastName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLastName.DoubleClick
        On Error Resume Next
        If blnCustomiseMode = False Then Exit Sub
        Dim sNewString As String
        sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblLastName.Text)
        While (Trim(sNewString)) = ""
            sNewString = InputBox("Change value to:", "Place Correct Field Text Box", lblLastName.Text)
        End While
        sNewString = Trim(sNewString)
        ' This cuts to the first 15 characters. A 20-character name keeps characters 1 to 15.
        If Len(sNewString) > 15 Then
            lblLastName.Text = sNewString.Substring(0, 15)
        Else : lblLastName.Text = sNewString
        End If
        ' Magically aligns the right edge of the label with the left edge of the text box :)
        lblLastName.Left = txtLastName.Left - (lblLastName.Width + 5)
    End Sub

    ''' <summary>
    ''' A left press on the temporary box starts a drag of it together with lblTemp, using the same
    ''' helper as the other boxes.
    ''' </summary>
    Private Sub txtTemp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTemp.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        MouseDownForDrag(txtTemp, lblTemp, e)
    End Sub
#End Region

End Class
