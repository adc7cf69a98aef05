' Lets the user drag masked text boxes and check boxes around the form, and rename their captions,
' using two form-level flags. Each MaskedTextBox is paired with one Label: MaskedTextBox9 with
' Label3, 10 with Label4, 11 with Label5 and 12 with Label6. Both controls of a pair go to the
' shared MouseDownForDrag, MouseMoveForDrag and MouseUpForDrag helpers. Check boxes go alone to
' the Checkbox variants of those helpers. Move and release are forwarded only while mblnDragging
' is True. Caption edits prompt with InputBox, clean and truncate the text, and run only while
' mblnEditLabels is True.
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by every MouseMove and MouseUp handler shown here but not set by any of them. While it
    ''' is False, mouse movement and release over these controls are ignored.
    ''' </summary>
    Private mblnDragging As Boolean
    ''' <summary>
    ''' Gates every caption editor below. While False, a double-click on a label or a click on a
    ''' check box returns before any prompt appears.
    ''' </summary>
    Private mblnEditLabels As Boolean

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the check box handlers below can attach to
    ''' these fields.
    ''' </summary>
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Forwards the move together with the paired label, so the helper receives both controls of
    ''' the MaskedTextBox9/Label3 pair.
    ''' </summary>
    Private Sub MaskedTextBox9_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaskedTextBox9.MouseMove
        If mblnDragging Then
            MouseMoveForDrag(MaskedTextBox9, Label3, e)
        End If
    End Sub

    ''' <summary>
    ''' Release is forwarded only during a drag, so a plain click on the box does not reach
    ''' MouseUpForDrag.
    ''' </summary>
    Private Sub MaskedTextBox9_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaskedTextBox9.MouseUp
        If mblnDragging Then
            MouseUpForDrag(MaskedTextBox9, Label3, e)
        End If
    End Sub

    ''' <summary>
    ''' Renames Label3, then moves it so it stays beside MaskedTextBox9.
    ''' </summary>
    Private Sub Label3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.DoubleClick
        ' From here on, any statement that raises an error is skipped and execution continues with
        ' the next one.
        On Error Resume Next
        If Not mblnEditLabels Then
            Exit Sub
        End If
        ' The prompt and title are empty, and the box is prefilled with the current caption, so
        ' pressing OK unchanged keeps the old text.
        Dim b As String = InputBox("", "", Label3.Text)
        ' Asks again while the answer is empty or only whitespace. For example "   " trims to ""
        ' and causes another prompt, while " A " is accepted.
        Do While Trim(b) = ""
            b = InputBox("", "", Label3.Text)
        Loop
        ' Cleaning happens before the length check, so the 15-character limit applies to the
        ' cleaned text.
        b = modGeneral.CleanInput(b)
        ' Text of 16 or more characters keeps only its first 15. Text of up to 15 characters is
        ' kept whole, so a 20-character entry becomes 15 characters and a 15-character entry stays
        ' 15.
        If Len(b) > 15 Then
            Label3.Text = b.Substring(0, 15)
        Else
            Label3.Text = b
        End If
        ' Right-aligns the label against the box using the label's width after the new text is
        ' set. With MaskedTextBox9.Left = 200 and Label3.Width = 60, Label3.Left = 200 - (60 + 5)
        ' = 135. The label's right edge then sits 5 pixels left of the box.
        Label3.Left = MaskedTextBox9.Left - (Label3.Width + 5)
    End Sub

    ''' <summary>
    ''' Only the left button hands off to MouseDownForDrag; right and middle presses are ignored.
    ''' </summary>
    Private Sub MaskedTextBox10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaskedTextBox10.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            MouseDownForDrag(MaskedTextBox10, Label4, e)
        End If
    End Sub

    Private Sub MaskedTextBox10_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaskedTextBox10.MouseMove
        If mblnDragging Then
            MouseMoveForDrag(MaskedTextBox10, Label4, e)
        End If
    End Sub

    Private Sub MaskedTextBox10_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaskedTextBox10.MouseUp
        If mblnDragging Then
            MouseUpForDrag(MaskedTextBox10, Label4, e)
        End If
    End Sub

    ''' <summary>
    ''' Same prompt, clean, truncate and realign steps as Label3_DoubleClick, aligned against
    ''' MaskedTextBox10.
    ''' </summary>
    Private Sub Label4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.DoubleClick
        On Error Resume Next
        If Not mblnEditLabels Then
            Exit Sub
        End If
        Dim b As String = InputBox("", "", Label4.Text)
        Do While Trim(b) = ""
            b = InputBox("", "", Label4.Text)
        Loop
        b = modGeneral.CleanInput(b)
        If Len(b) > 15 Then
            Label4.Text = b.Substring(0, 15)
        Else
            Label4.Text = b
        End If
        Label4.Left = MaskedTextBox10.Left - (Label4.Width + 5)
    End Sub

    ''' <summary>
    ''' Pairs MaskedTextBox11 with Label5 for the drag helpers.
    ''' </summary>
    Private Sub MaskedTextBox11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaskedTextBox11.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            MouseDownForDrag(MaskedTextBox11, Label5, e)
        End If
    End Sub

    Private Sub MaskedTextBox11_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaskedTextBox11.MouseMove
        If mblnDragging Then
            MouseMoveForDrag(MaskedTextBox11, Label5, e)
        End If
    End Sub

    Private Sub MaskedTextBox11_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaskedTextBox11.MouseUp
        If mblnDragging Then
            MouseUpForDrag(MaskedTextBox11, Label5, e)
        End If
    End Sub

    ''' <summary>
    ''' Same edit sequence for Label5, realigned 5 pixels left of MaskedTextBox11.
    ''' </summary>
    Private Sub Label5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label5.DoubleClick
        On Error Resume Next
        If Not mblnEditLabels Then
            Exit Sub
        End If
        Dim b As String = InputBox("", "", Label5.Text)
        Do While Trim(b) = ""
            b = InputBox("", "", Label5.Text)
        Loop
        b = modGeneral.CleanInput(b)
        If Len(b) > 15 Then
            Label5.Text = b.Substring(0, 15)
        Else
            Label5.Text = b
        End If
        Label5.Left = MaskedTextBox11.Left - (Label5.Width + 5)
    End Sub

    ''' <summary>
    ''' Pairs MaskedTextBox12 with Label6 for the drag helpers.
    ''' </summary>
    Private Sub MaskedTextBox12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaskedTextBox12.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            MouseDownForDrag(MaskedTextBox12, Label6, e)
        End If
    End Sub

    Private Sub MaskedTextBox12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaskedTextBox12.MouseMove
        If mblnDragging Then
            MouseMoveForDrag(MaskedTextBox12, Label6, e)
        End If
    End Sub

    Private Sub MaskedTextBox12_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MaskedTextBox12.MouseUp
        If mblnDragging Then
            MouseUpForDrag(MaskedTextBox12, Label6, e)
        End If
    End Sub

    ''' <summary>
    ''' Same edit sequence for Label6, realigned 5 pixels left of MaskedTextBox12.
    ''' </summary>
    Private Sub Label6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.DoubleClick
        On Error Resume Next
        If Not mblnEditLabels Then
            Exit Sub
        End If
        Dim b As String = InputBox("", "", Label6.Text)
        Do While Trim(b) = ""
            b = InputBox("", "", Label6.Text)
        Loop
        b = modGeneral.CleanInput(b)
        If Len(b) > 15 Then
            Label6.Text = b.Substring(0, 15)
        Else
            Label6.Text = b
        End If
        Label6.Left = MaskedTextBox12.Left - (Label6.Width + 5)
    End Sub

    ''' <summary>
    ''' A check box carries its own caption, so it uses the Checkbox variant of the helper and no
    ''' label is passed.
    ''' </summary>
    Private Sub CheckBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox1.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(CheckBox1, e)
        End If
    End Sub

    Private Sub CheckBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox1.MouseMove
        If mblnDragging Then
            MouseMoveForDragCheckbox(CheckBox1, e)
        End If
    End Sub

    Private Sub CheckBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox1.MouseUp
        If mblnDragging Then
            MouseUpForDragCheckbox(CheckBox1, e)
        End If
    End Sub

    ''' <summary>
    ''' Edits the check box's own Text with the same re-prompt, clean and 15-character truncation as
    ''' the labels. No repositioning is needed because there is no separate label to align.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        On Error Resume Next
        If Not mblnEditLabels Then
            Exit Sub
        End If
        Dim b As String = InputBox("", "", CheckBox1.Text)
        Do While Trim(b) = ""
            b = InputBox("", "", CheckBox1.Text)
        Loop
        b = modGeneral.CleanInput(b)
        If Len(b) > 15 Then
            CheckBox1.Text = b.Substring(0, 15)
        Else
            CheckBox1.Text = b
        End If
    End Sub

    ''' <summary>
    ''' Same left-button-only start as CheckBox1.
    ''' </summary>
    Private Sub CheckBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox2.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(CheckBox2, e)
        End If
    End Sub

    Private Sub CheckBox2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox2.MouseMove
        If mblnDragging Then
            MouseMoveForDragCheckbox(CheckBox2, e)
        End If
    End Sub

    Private Sub CheckBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox2.MouseUp
        If mblnDragging Then
            MouseUpForDragCheckbox(CheckBox2, e)
        End If
    End Sub

    ''' <summary>
    ''' Same caption edit as CheckBox1_Click, applied to CheckBox2.Text.
    ''' </summary>
    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        On Error Resume Next
        If Not mblnEditLabels Then
            Exit Sub
        End If
        Dim b As String = InputBox("", "", CheckBox2.Text)
        Do While Trim(b) = ""
            b = InputBox("", "", CheckBox2.Text)
        Loop
        b = modGeneral.CleanInput(b)
        If Len(b) > 15 Then
            CheckBox2.Text = b.Substring(0, 15)
        Else
            CheckBox2.Text = b
        End If
    End Sub

    ''' <summary>
    ''' Same left-button-only start as CheckBox1.
    ''' </summary>
    Private Sub CheckBox3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox3.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(CheckBox3, e)
        End If
    End Sub

    Private Sub CheckBox3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox3.MouseMove
        If mblnDragging Then
            MouseMoveForDragCheckbox(CheckBox3, e)
        End If
    End Sub

    Private Sub CheckBox3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox3.MouseUp
        If mblnDragging Then
            MouseUpForDragCheckbox(CheckBox3, e)
        End If
    End Sub

    ''' <summary>
    ''' Same caption edit as CheckBox1_Click, applied to CheckBox3.Text.
    ''' </summary>
    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        On Error Resume Next
        If Not mblnEditLabels Then
            Exit Sub
        End If
        Dim b As String = InputBox("", "", CheckBox3.Text)
        Do While Trim(b) = ""
            b = InputBox("", "", CheckBox3.Text)
        Loop
        b = modGeneral.CleanInput(b)
        If Len(b) > 15 Then
            CheckBox3.Text = b.Substring(0, 15)
        Else
            CheckBox3.Text = b
        End If
    End Sub

    ''' <summary>
    ''' Same left-button-only start as CheckBox1.
    ''' </summary>
    Private Sub CheckBox4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox4.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(CheckBox4, e)
        End If
    End Sub

    ''' <summary>
    ''' Moves are forwarded only while mblnDragging is True, as with the other check boxes.
    ''' </summary>
    Private Sub CheckBox4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox4.MouseMove
        If mblnDragging Then
            MouseMoveForDragCheckbox(CheckBox4, e)
        End If
    End Sub
End Class
