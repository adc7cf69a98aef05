' Runs the filing and signature-copy tools on a forms tab page of the main form. A click on the
' file button chooses a filing route from the first checked radio button, after checking an office
' link or a signature date. The copy-sign button sets ExternalDRG, shows the copy combo and fills
' it through UnMaskTB with counts of hidden controls for each Tag. Picking a combo entry reveals
' the lowest-numbered hidden control of that group at a fixed spot, then recounts. Mouse events on
' txtExFMP go to shared drag helpers while ExternalDF is set, and double-clicking lblExFMP asks
' for a name once ExternalDRG is set.
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' Read only by the MouseMove and MouseUp handlers below. While it is False, txtExFMP only gets
    ''' the MouseDown step of a drag.
    ''' </summary>
    Private ExternalDF As Boolean
    ''' <summary>
    ''' Set True by the copy-sign click and never cleared here. Until it is set, double-clicking
    ''' lblExFMP does nothing.
    ''' </summary>
    Private ExternalDRG As Boolean
    Friend WithEvents tabPgForms As System.Windows.Forms.TabPage
    Friend WithEvents btnExFAddExName As System.Windows.Forms.Button
    Friend WithEvents txtExFMP As System.Windows.Forms.TextBox
    Friend WithEvents lblExFMP As System.Windows.Forms.Label
    Friend WithEvents cboExFSCopy As System.Windows.Forms.ComboBox
    Friend WithEvents mstxtExFSigDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents rbExFLaser As System.Windows.Forms.RadioButton
    Friend WithEvents rbExFGMasText As System.Windows.Forms.RadioButton
    Friend WithEvents rbExFSaunders As System.Windows.Forms.RadioButton
    Friend WithEvents rbExFMasText As System.Windows.Forms.RadioButton
    Friend WithEvents txtExFName As System.Windows.Forms.TextBox
    Friend WithEvents btnExFFile As System.Windows.Forms.Button
    Friend WithEvents btnExFCopySign As System.Windows.Forms.Button

    ''' <summary>
    ''' Runs on a btnExFFile click. The ElseIf chain means only the first checked radio button
    ''' counts, and with none checked nothing happens. Each route string passed to OutOfOffice is
    ''' fixed by its branch.
    ''' </summary>
    Private Sub rbExFMasText_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles btnExFFile.Click
        Dim DFOutOfOffice As Boolean
        If rbExFMasText.Checked Then
            ' The result of VerifyOfficeLink is inverted, so a False result stops filing before
            ' OutOfOffice runs. The same pattern repeats in the next two branches, each with its
            ' own message number.
            DFOutOfOffice = Not clsDL.VerifyOfficeLink(txtExFName, clsMsg.GetGenericMsg(52119))
            If DFOutOfOffice Then Exit Sub
            Call OutOfOffice("Master")
        ElseIf rbExFGMasText.Checked Then
            DFOutOfOffice = Not clsDL.VerifyOfficeLink(txtExFName, clsMsg.GetGenericMsg(52098))
            If DFOutOfOffice Then Exit Sub
            Call OutOfOffice("General Master")
        ElseIf rbExFLaser.Checked Then
            DFOutOfOffice = Not clsDL.VerifyOfficeLink(txtExFName, clsMsg.GetGenericMsg(99121))
            If DFOutOfOffice Then Exit Sub
            Call OutOfOffice("Laser")
        ElseIf rbExFSaunders.Checked Then
            ' This route skips the office-link check and needs only non-empty signature date text.
            ' Empty text shows a warning and stops, and otherwise the route passed is "Rowans".
            If mstxtExFSigDate.Text = "" Then
                MsgBox("3. BASIC Medical is not assigned to an FRV. You must file the form manually.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Can Not File Electronically")
                Exit Sub
            End If
            Call OutOfOffice("Rowans")
        End If
    End Sub

    Private Sub btnExamCardCal_Click(sender As System.Object, e As System.EventArgs)
        ' FormAlreadyOpen is called with False before the default frmCalendar instance is shown.
        FormAlreadyOpen(frmCalendar, False)
        frmCalendar.Show()
    End Sub
    Private Sub SampleDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tabPgForms.DragDrop
        ' The dropped TextBox object itself is added to the tab page. Adding a control to a new
        ' parent removes it from its old one, so it moves rather than being copied.
        Dim DragTextBox As TextBox = CType(e.Data.GetData(GetType(TextBox)), TextBox)
        Me.tabPgForms.Controls.Add(DragTextBox)
    End Sub
    Private Sub SampleDragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tabPgForms.DragOver
        ' Set on every DragOver without checking the data format, so any drag over the tab page
        ' shows the copy cursor.
        e.Effect = DragDropEffects.Copy
    End Sub
    ''' <summary>
    ''' Runs on btnExFCopySign.Click. Setting ExternalDRG first is what later lets the lblExFMP
    ''' double-click ask for a name.
    ''' </summary>
    Private Sub masksigntwice_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExFCopySign.Click
        ExternalDRG = True
        cboExFSCopy.Visible = True
        cboExFSCopy.BringToFront()
        btnExFAddExName.Visible = True
        btnExFAddExName.BringToFront()
        UnMaskTB(Me.tabPgForms, Me.cboExFSCopy)
    End Sub
    ''' <summary>
    ''' Counts the hidden direct children of tp by Tag and rebuilds cmb's items with those counts.
    ''' It is called after each reveal so the numbers stay current.
    ''' </summary>
    Private Sub UnMaskTB(ByRef tp As Control, ByRef cmb As ComboBox)


        Dim intCard2 As Integer = 0
        Dim intRes1 As Integer = 0
        Dim intSM As Integer = 0
        Dim intIA As Integer = 0
        Dim intMD As Integer = 0
        Dim txtBoxes As Control

        ' Only direct children are seen, not controls inside nested containers. Visible reads
        ' False also when a parent is hidden, so such controls are counted too.
        For Each txtBoxes In tp.Controls
            If txtBoxes.Visible = False Then
                Select Case txtBoxes.Tag
                    Case "2CardExFo"
                        intCard2 += 1
                    Case "Resident1Ex"
                        intRes1 += 1
                    Case "SignedMD"
                        intMD += 1
                    Case "IA"
                        intIA += 1
                    Case "SM"
                        intSM += 1
                End Select
            End If
        Next
        ' The item order and first letters matter. cboExFSCopy_SelectedIndexChanged switches on
        ' the first character ("2", "R", "M", "I", "S"), and the leading blank item gives empty
        ' text, which does nothing. For example, four hidden "SignedMD" controls give "MD(4)".
        With cmb
            .Items.Clear()   'Clear the Control
            .Items.Add("")
            .Items.Add("2nd Card   Ex. Form" & "(" & CStr(intCard2) & ")") 'show how many are available
            .Items.Add("Resident/1st Card   Ex. Form" & "(" & CStr(intRes1) & ")")
            .Items.Add("MD" & "(" & CStr(intMD) & ")")
            .Items.Add("IA" & "(" & CStr(intIA) & ")")
            .Items.Add("SM" & "(" & CStr(intSM) & ")")
        End With
    End Sub
    ''' <summary>
    ''' Each group is scanned by Name suffix from 1 up to a fixed limit: 15, 2, 10, 5 and 10. The
    ''' first hidden match is shown at (300, 300), its name label is shown beside it, and the combo
    ''' is recounted. Exit Sub limits each selection to one reveal.
    ''' </summary>
    Private Sub cboExFSCopy_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboExFSCopy.SelectedIndexChanged
        Dim boxname As String = ""
        Dim boxnamee As String = ""
        Dim i As Integer = 0
        Try
            If cboExFSCopy.Text <> "" Then
                Dim strChar As String

                ' "Resident/1st Card   Ex. Form(2)" gives "R" and "IA(3)" gives "I". Text shorter
                ' than one character is already excluded by the empty check above.
                strChar = cboExFSCopy.Text.Substring(0, 1)
                Select Case strChar
                    Case "2"
                        ' The lowest index wins. If c2CEX_1 is visible and c2CEX_2 is hidden,
                        ' c2CEX_2 is the one revealed.
                        For i = 1 To 15
                            boxname = "c2CEX_" & i
                            For Each boxes As Control In Me.tabPgForms.Controls
                                If boxes.Name = boxname Then
                                    If boxes.Visible = False Then
                                        boxes.Visible = True
                                        boxnamee = "c2CEXNAME_" & i
                                        For Each labels As Control In Me.tabPgForms.Controls
                                            If labels.Name = boxnamee Then
                                                labels.Visible = True
                                                boxes.Left = 300
                                                boxes.Top = 300
                                                ' This puts the label's right edge 5 pixels left of
                                                ' the box. With an 80-pixel-wide label, Left = 300 -
                                                ' 85 = 215, and Top sits 3 pixels below the box.
                                                labels.Left = boxes.Left - (labels.Width + 5)
                                                labels.Top = boxes.Top + 3
                                                Exit For
                                            End If
                                        Next
                                        boxes.Text = ""
                                        ' Clearing the combo text before UnMaskTB rebuilds the
                                        ' items means that if the rebuild raises this event again,
                                        ' the empty-text check makes it a no-op.
                                        cboExFSCopy.Text = ""
                                        UnMaskTB(Me.tabPgForms, Me.cboExFSCopy)
                                        ' If no box in the group is hidden, the loops end without
                                        ' a reveal and the combo keeps the selected text.
                                        Exit Sub
                                    End If
                                End If
                            Next
                        Next
                    Case "R"
                        For i = 1 To 2
                            boxname = "cRES1Ex_" & i
                            For Each boxes As Control In Me.tabPgForms.Controls
                                If boxes.Name = boxname Then
                                    If boxes.Visible = False Then
                                        boxes.Visible = True
                                        boxnamee = "cRES1Exname_" & i
                                        For Each labels As Control In Me.tabPgForms.Controls
                                            If labels.Name = boxnamee Then
                                                labels.Visible = True
                                                boxes.Left = 300
                                                boxes.Top = 300
                                                labels.Left = boxes.Left - (labels.Width + 5)
                                                labels.Top = boxes.Top + 3
                                                Exit For
                                            End If
                                        Next
                                        boxes.Text = ""
                                        cboExFSCopy.Text = ""
                                        UnMaskTB(Me.tabPgForms, Me.cboExFSCopy)
                                        Exit Sub
                                    End If
                                End If
                            Next
                        Next
                    Case "M"
                        For i = 1 To 10
                            boxname = "cSignedMD_" & i
                            For Each boxes As Control In Me.tabPgForms.Controls
                                If boxes.Name = boxname Then
                                    If boxes.Visible = False Then
                                        boxes.Visible = True
                                        boxnamee = "cSignedMDname_" & i
                                        For Each labels As Control In Me.tabPgForms.Controls
                                            If labels.Name = boxnamee Then
                                                labels.Visible = True
                                                boxes.Left = 300
                                                boxes.Top = 300
                                                labels.Left = boxes.Left - (labels.Width + 5)
                                                labels.Top = boxes.Top + 3
                                                Exit For
                                            End If
                                        Next
                                        boxes.Text = ""
                                        cboExFSCopy.Text = ""
                                        UnMaskTB(Me.tabPgForms, Me.cboExFSCopy)
                                        Exit Sub
                                    End If
                                End If
                            Next
                        Next
                    Case "I"
                        For i = 1 To 5
                            boxname = "cIA_" & i
                            For Each boxes As Control In Me.tabPgForms.Controls
                                If boxes.Name = boxname Then
                                    If boxes.Visible = False Then
                                        boxes.Visible = True
                                        boxnamee = "cIAname_" & i
                                        For Each labels As Control In Me.tabPgForms.Controls
                                            If labels.Name = boxnamee Then
                                                labels.Visible = True
                                                boxes.Left = 300
                                                boxes.Top = 300
                                                labels.Left = boxes.Left - (labels.Width + 5)
                                                labels.Top = boxes.Top + 3
                                                Exit For
                                            End If
                                        Next
                                        boxes.Text = ""
                                        cboExFSCopy.Text = ""
                                        UnMaskTB(Me.tabPgForms, Me.cboExFSCopy)
                                        Exit Sub
                                    End If
                                End If
                            Next
                        Next
                    ' Unlike the other groups, an SM reveal has no paired name label and leaves
                    ' the box's existing text in place.
                    Case "S"
                        For i = 1 To 10
                            boxname = "cSM_" & i
                            For Each boxes As Control In Me.tabPgForms.Controls
                                If boxes.Name = boxname Then
                                    If boxes.Visible = False Then
                                        boxes.Visible = True
                                        boxes.Left = 300
                                        boxes.Top = 300
                                        cboExFSCopy.Text = ""
                                        UnMaskTB(Me.tabPgForms, Me.cboExFSCopy)
                                        Exit Sub
                                    End If
                                End If
                            Next
                        Next
                End Select
            End If
        Catch ex As Exception
            ' Any exception in the reveal logic is reported through CreateErrorEMailMessage with a
            ' fixed location string, and is not rethrown.
            CreateErrorEMailMessage(Me, "frmExamCard.cboExFSCopy.SelectedIndexChanged", ex.Message, True, "")
        End Try
    End Sub

    Private Sub masklabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtExFMP.MouseDown
        ' Only a left press starts a drag of the txtExFMP and lblExFMP pair. This step is not
        ' gated on ExternalDF, unlike move and release.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDrag(Me.txtExFMP, Me.lblExFMP, e)
        End If
    End Sub
    Private Sub masklabel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtExFMP.MouseMove
        If ExternalDF = True Then
            MouseMoveForDrag(Me.txtExFMP, Me.lblExFMP, e)
        End If
    End Sub

    Private Sub masklabel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtExFMP.MouseUp
        If ExternalDF = True Then
            MouseUpForDrag(Me.txtExFMP, Me.lblExFMP, e)
        End If
    End Sub

    ''' <summary>
    ''' Runs on a double-click of lblExFMP. On Error Resume Next makes any runtime error skip to the
    ''' next statement, so a failure never stops the handler.
    ''' </summary>
    Private Sub btnExFAddExName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExFMP.DoubleClick
        On Error Resume Next
        If ExternalDRG = False Then Exit Sub
        Dim strName As String
        strName = InputBox("Drag and Drop the label." & vbCrLf & "Type Name of EM/Surgeon: ", "Add EM/Surgeon", lblExFMP.Text)
        ' Cancel returns an empty string, so the prompt repeats until non-blank text is entered.
        ' The user cannot leave it by cancelling.
        While Trim(strName) = ""
            strName = InputBox("Drag and Drop the label." & vbCrLf & "Type Name of EM/Surgeon: ", "Add EM/Surgeon", lblExFMP.Text)
        End While
        strName = Patient.CapitalizeName(strName)
        ' Names over 15 characters are cut to their first 15. A 20-character name shows 15
        ' characters, and a 15-character name is kept whole.
        If Len(strName) > 15 Then
            lblExFMP.Text = strName.Substring(0, 15)
        Else
            lblExFMP.Text = strName
        End If

        ' Realigns the label after its text changes, using its current Width, so its right edge
        ' stays 5 pixels left of txtExFMP.
        lblExFMP.Left = txtExFMP.Left - (lblExFMP.Width + 5)

    End Sub

End Class
