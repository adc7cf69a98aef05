' Lets the user rename a set of custom checkboxes on the main form, and drag controls around a tab
' page, while a customise mode is on. Each checkbox's Click handler asks for a new caption, and
' its mouse handlers pass left-button presses, and any moves and releases while the drag flag is
' set, to the checkbox drag helpers. The generic drag routines move a control together with a
' companion control. MouseDownForDrag records the pointer offsets and clips the cursor,
' MouseMoveForDrag places both controls from those offsets, and MouseUpForDrag pulls the control
' back inside the tab page and releases the clip. The offsets, the drag flag and blnCustomiseMode
' are shared form state, so moves and releases depend on a press having run first.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports Microsoft.Win32
Imports System.Resources
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Drawing2D

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drag-in-progress flag: MouseDownForDrag sets it and MouseUpForDrag clears it, and every
    ''' MouseMove and MouseUp handler below forwards only while it is True.
    ''' </summary>
    Private StartMouseDownForDragging As Boolean
    ''' <summary>
    ''' Horizontal offset added to the pointer's form-client X in MouseMoveForDrag to get the
    ''' dragged control's new Left.
    ''' </summary>
    Private lngDragOffsetX As Long
    ''' <summary>
    ''' Vertical offset added to the pointer's form-client Y in MouseMoveForDrag to get the dragged
    ''' control's new Top.
    ''' </summary>
    Private lngDragOffsetY As Long
    ''' <summary>
    ''' Gates both the caption prompt in the Click handlers and all three drag routines; while
    ''' False, clicks behave as ordinary checkbox toggles and drags do nothing.
    ''' </summary>
    Private blnCustomiseMode As Boolean
    ''' <summary>
    ''' The positions of this split container, tab control and tab page feed the drag offsets in
    ''' MouseDownForDrag and the bounds checks in MouseUpForDrag.
    ''' </summary>
    Friend WithEvents SplitDragFields As System.Windows.Forms.SplitContainer
    Friend WithEvents tabDragFields As System.Windows.Forms.TabControl
    Friend WithEvents tpDragFields As System.Windows.Forms.TabPage
    ''' <summary>
    ''' chkCustom1 to chkCustom6 each get the same MouseDown, MouseMove, MouseUp and Click handlers
    ''' below; chkCustom7 gets MouseUp and Click.
    ''' </summary>
    Friend WithEvents chkCustom1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustom2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustom3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustom4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustom5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustom6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCustom7 As System.Windows.Forms.CheckBox
    Friend WithEvents c30af3a26eb036ffcc5be90b0e876a1ca As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Passes the release to the checkbox drag helper only when a drag was started, so a plain
    ''' click does not reach it.
    ''' </summary>
    Private Sub chkCustom7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom7.MouseUp
        If StartMouseDownForDragging = True Then
            MouseUpForDragCheckbox(Me.chkCustom7, e)
        End If
    End Sub

    ''' <summary>
    ''' Asks for a new caption for chkCustom7, but only in customise mode.
    ''' </summary>
    Private Sub chkCustom7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustom7.Click
        ' Any runtime error in the prompt or assignment is skipped and execution carries on with
        ' the next statement instead of reaching the caller.
        On Error Resume Next

        ' Outside customise mode the click just toggles the box and no prompt appears.
        If blnCustomiseMode = False Then Return

        Dim strInput As String
        ' The current caption is the default text, so pressing OK without editing keeps it.
        strInput = InputBox("Please enter the new caption", "Customise", chkCustom7.Text)
        ' InputBox returns an empty string on Cancel, so Cancel, like blank or spaces-only input,
        ' shows the prompt again; only a non-blank caption ends the loop.
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", chkCustom7.Text)
        End While
        ' Trimming happens before the length check, so surrounding spaces do not count: "  Notes
        ' " becomes "Notes", 5 characters, and is kept whole.
        strInput = Trim(strInput)

        ' Captions of 15 characters or fewer are kept whole. A 20-character caption becomes its
        ' first 15 characters.
        If Len(strInput) > 15 Then
            chkCustom7.Text = strInput.Substring(0, 15)
        Else
            chkCustom7.Text = strInput
        End If
    End Sub


    ''' <summary>
    ''' Only the left button starts a drag; right and middle presses are ignored.
    ''' </summary>
    Private Sub chkCustom6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom6.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.chkCustom6, e)
        End If
    End Sub

    ''' <summary>
    ''' Moves are passed on only while the drag flag is set, so hovering over the box does nothing.
    ''' </summary>
    Private Sub chkCustom6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom6.MouseMove
        If StartMouseDownForDragging = True Then
            MouseMoveForDragCheckbox(Me.chkCustom6, e)
        End If
    End Sub

    ''' <summary>
    ''' Ends the drag through the checkbox helper; the flag check stops stray releases from being
    ''' forwarded.
    ''' </summary>
    Private Sub chkCustom6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom6.MouseUp
        If StartMouseDownForDragging = True Then
            MouseUpForDragCheckbox(Me.chkCustom6, e)
        End If
    End Sub

    ''' <summary>
    ''' Same rename steps as the handler above: only when customisation is on, repeated until
    ''' non-blank, and cut to 15 characters when longer than 15.
    ''' </summary>
    Private Sub chkCustom6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustom6.Click
        On Error Resume Next

        If blnCustomiseMode = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", chkCustom6.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", chkCustom6.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            chkCustom6.Text = strInput.Substring(0, 15)
        Else
            chkCustom6.Text = strInput
        End If
    End Sub

    ''' <summary>
    ''' Same left-button-only forwarding as chkCustom6, for chkCustom5.
    ''' </summary>
    Private Sub chkCustom5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom5.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.chkCustom5, e)
        End If
    End Sub

    ''' <summary>
    ''' Forwards moves for chkCustom5 only during a drag.
    ''' </summary>
    Private Sub chkCustom5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom5.MouseMove
        If StartMouseDownForDragging = True Then
            MouseMoveForDragCheckbox(Me.chkCustom5, e)
        End If
    End Sub

    Private Sub chkCustom5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom5.MouseUp
        If StartMouseDownForDragging = True Then
            MouseUpForDragCheckbox(Me.chkCustom5, e)
        End If
    End Sub

    ''' <summary>
    ''' Same rename prompt for chkCustom5: non-blank, trimmed, at most 15 characters.
    ''' </summary>
    Private Sub chkCustom5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustom5.Click
        On Error Resume Next

        If blnCustomiseMode = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", chkCustom5.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", chkCustom5.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            chkCustom5.Text = strInput.Substring(0, 15)
        Else
            chkCustom5.Text = strInput
        End If
    End Sub

    ''' <summary>
    ''' Left-button presses on chkCustom4 start the checkbox drag.
    ''' </summary>
    Private Sub chkCustom4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom4.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.chkCustom4, e)
        End If
    End Sub

    Private Sub chkCustom4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom4.MouseMove
        If StartMouseDownForDragging = True Then
            MouseMoveForDragCheckbox(Me.chkCustom4, e)
        End If
    End Sub

    Private Sub chkCustom4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom4.MouseUp
        If StartMouseDownForDragging = True Then
            MouseUpForDragCheckbox(Me.chkCustom4, e)
        End If
    End Sub

    ''' <summary>
    ''' Rename prompt for chkCustom4, following the same rules as the other Click handlers.
    ''' </summary>
    Private Sub chkCustom4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustom4.Click
        On Error Resume Next

        If blnCustomiseMode = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", chkCustom4.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", chkCustom4.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            chkCustom4.Text = strInput.Substring(0, 15)
        Else
            chkCustom4.Text = strInput
        End If
    End Sub

    ''' <summary>
    ''' Left-button presses on chkCustom3 start the checkbox drag.
    ''' </summary>
    Private Sub chkCustom3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom3.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.chkCustom3, e)
        End If
    End Sub

    Private Sub chkCustom3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom3.MouseMove
        If StartMouseDownForDragging = True Then
            MouseMoveForDragCheckbox(Me.chkCustom3, e)
        End If
    End Sub

    Private Sub chkCustom3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom3.MouseUp
        If StartMouseDownForDragging = True Then
            MouseUpForDragCheckbox(Me.chkCustom3, e)
        End If
    End Sub

    ''' <summary>
    ''' Rename prompt for chkCustom3, following the same rules as the other Click handlers.
    ''' </summary>
    Private Sub chkCustom3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustom3.Click
        On Error Resume Next

        If blnCustomiseMode = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", chkCustom3.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", chkCustom3.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            chkCustom3.Text = strInput.Substring(0, 15)
        Else
            chkCustom3.Text = strInput
        End If
    End Sub

    ''' <summary>
    ''' Left-button presses on chkCustom2 start the checkbox drag.
    ''' </summary>
    Private Sub chkCustom2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom2.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.chkCustom2, e)
        End If
    End Sub

    Private Sub chkCustom2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom2.MouseMove
        If StartMouseDownForDragging = True Then
            MouseMoveForDragCheckbox(Me.chkCustom2, e)
        End If
    End Sub

    Private Sub chkCustom2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom2.MouseUp
        If StartMouseDownForDragging = True Then
            MouseUpForDragCheckbox(Me.chkCustom2, e)
        End If
    End Sub

    ''' <summary>
    ''' Rename prompt for chkCustom2, following the same rules as the other Click handlers.
    ''' </summary>
    Private Sub chkCustom2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustom2.Click
        On Error Resume Next

        If blnCustomiseMode = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", chkCustom2.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", chkCustom2.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            chkCustom2.Text = strInput.Substring(0, 15)
        Else
            chkCustom2.Text = strInput
        End If
    End Sub

    ''' <summary>
    ''' Left-button presses on chkCustom1 start the checkbox drag.
    ''' </summary>
    Private Sub chkCustom1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.chkCustom1, e)
        End If
    End Sub

    Private Sub chkCustom1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom1.MouseMove
        If StartMouseDownForDragging = True Then
            MouseMoveForDragCheckbox(Me.chkCustom1, e)
        End If
    End Sub

    Private Sub chkCustom1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles chkCustom1.MouseUp
        If StartMouseDownForDragging = True Then
            MouseUpForDragCheckbox(Me.chkCustom1, e)
        End If
    End Sub

    ''' <summary>
    ''' Rename prompt for chkCustom1, following the same rules as the other Click handlers.
    ''' </summary>
    Private Sub chkCustom1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCustom1.Click
        On Error Resume Next

        If blnCustomiseMode = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", chkCustom1.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", chkCustom1.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            chkCustom1.Text = strInput.Substring(0, 15)
        Else
            chkCustom1.Text = strInput
        End If
    End Sub


#Region "Functions/Subs for drag and drop"

    ''' <summary>
    ''' Starts a drag of PassedControl, with PassedControl2 as a companion. It stores the offsets
    ''' MouseMoveForDrag later adds to the pointer and confines the cursor so the control cannot be
    ''' dragged off the form. Because Not binds more loosely than =, the test reduces to
    ''' blnCustomiseMode being True.
    ''' </summary>
    Public Sub MouseDownForDrag(ByRef PassedControl As Control, ByRef PassedControl2 As Control, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not blnCustomiseMode = False Then
            StartMouseDownForDragging = True
            ' Example: e.X 10, tab Left 5, split Left 100, companion width 60 gives -10 - (5 + 100
            ' - 60) = -55, so a pointer at form-client X 300 later puts the control's Left at 245.
            lngDragOffsetX = -e.X - (Me.tabDragFields.Left + Me.SplitDragFields.Left - PassedControl2.Width)
            ' Uses the three container tops and no companion size. With e.Y 8, tab Top 10, split
            ' Top 40 and page Top 22 the offset is -80, so a pointer at Y 200 gives Top 120.
            lngDragOffsetY = -e.Y - (Me.tabDragFields.Top + Me.SplitDragFields.Top + Me.tpDragFields.Top)
            Dim intClientSizeX As Integer ' Client space width to be used for cursor clipping rectangle  
            Dim intClientSizeY As Integer ' Client space height to be used for cursor clipping rectangle  
            Dim offsetFromTopLeftOfDraggedControlX As Integer
            Dim offsetFromTopLeftOfDraggedControlY As Integer
            ' Pointer position inside the dragged control: its form-client position minus the
            ' control's Location.
            offsetFromTopLeftOfDraggedControlX = Me.PointToClient(MousePosition).X - PassedControl.Location.X
            ' The clip runs from this grab offset to the client size minus the control's remaining
            ' width. For example, client width 800, control width 100 and grab X 30 give a
            ' rectangle from X 30 that is 730 wide, ending at 760. The pointer can then sit no
            ' further right than 70 from the form edge, which is exactly the part of the control
            ' right of the grab point.
            offsetFromTopLeftOfDraggedControlY = Me.PointToClient(MousePosition).Y - PassedControl.Location.Y
            ' Form client width makes for a good clipping rectangle width  
            intClientSizeX = Me.ClientSize.Width - (PassedControl.Width - offsetFromTopLeftOfDraggedControlX)
            ' Form client height makes for a good clipping rectangle height  
            intClientSizeY = Me.ClientSize.Height - (PassedControl.Height - offsetFromTopLeftOfDraggedControlY)
            ' Set left and top of clipping rectangle to the offset of the mouse within the dragged control  
            Dim clipRectangle As New Rectangle(offsetFromTopLeftOfDraggedControlX, offsetFromTopLeftOfDraggedControlY, intClientSizeX, intClientSizeY)
            ' Convert to screen coordinates and do the clipping  
            Cursor.Clip = Me.RectangleToScreen(clipRectangle)
            ' Asks the control to repaint at the start of the drag.
            PassedControl.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Finishes a drag by pulling the control back inside the tab page if it went too far right or
    ''' down, realigning the companion, and then ending the drag state.
    ''' </summary>
    Private Sub MouseUpForDrag(ByRef PassedControl As Control, ByRef PassedControl2 As Control, ByVal e As System.Windows.Forms.MouseEventArgs)
        If blnCustomiseMode = False Then Exit Sub
        ' Right-edge check. With page Left 4, width 400 and control width 100, a Left of 350
        ' exceeds 300, so Left becomes 4 + 400 - 100 - 20 = 284.
        If PassedControl.Left > tpDragFields.Width - PassedControl.Width Then
            'Too far right, so move it back inside the page and keep the other control on its left
            PassedControl.Left = tpDragFields.Left + tpDragFields.Width - PassedControl.Width - 20
            ' Keeps a 5-pixel gap between the companion's right edge and the control: a 60-wide
            ' companion goes to 284 - 65 = 219.
            PassedControl2.Left = PassedControl.Left - (PassedControl2.Width + 5)
        End If
        ' Bottom check. With page Top 22 and height 300, any Top above 272 is set back to 272.
        If PassedControl.Top > tpDragFields.Top + tpDragFields.Height - 50 Then
            'Too far down, so move it back up
            PassedControl.Top = tpDragFields.Top + tpDragFields.Height - 50
            ' Realigns the companion horizontally as well, since the control may also have moved
            ' in the right-edge check.
            PassedControl2.Left = PassedControl.Left - (PassedControl2.Width + 5)
            ' Keeps the companion 3 px lower than the control, matching MouseMoveForDrag.
            PassedControl2.Top = PassedControl.Top + 3
        End If
        ' Clearing the flag stops the MouseMove and MouseUp handlers from forwarding further
        ' events.
        StartMouseDownForDragging = False
        ' Releases the cursor clip set in MouseDownForDrag; without this the pointer would stay
        ' confined after the drag.
        Cursor.Clip = Nothing
        PassedControl.Invalidate()
    End Sub

    ''' <summary>
    ''' Moves the control to the pointer plus the offsets stored by MouseDownForDrag, then places
    ''' the companion beside it. e is not read.
    ''' </summary>
    Private Sub MouseMoveForDrag(ByRef PassedControl As Control, ByRef PassedControl2 As Control, ByVal e As System.Windows.Forms.MouseEventArgs)
        If blnCustomiseMode = False Then Exit Sub
        Dim mousePoint As Point
        mousePoint = New Point
        ' Reads the current pointer position from MousePosition in form-client coordinates rather
        ' than from e, so the result is the same whichever control raised the event.
        mousePoint = Me.PointToClient(MousePosition)
        ' The Long offsets are narrowed with CInt for Point.Offset.
        mousePoint.Offset(CInt(lngDragOffsetX), CInt(lngDragOffsetY))
        PassedControl.Location = mousePoint
        ' Keeps the companion's right edge 5 pixels left of the control: control Left 245 with a
        ' 60-wide companion gives 180.
        PassedControl2.Left = PassedControl.Left - (PassedControl2.Width + 5)
        ' The companion sits 3 pixels lower than the control, the same spacing MouseUpForDrag
        ' restores.
        PassedControl2.Top = PassedControl.Top + 3
    End Sub

#End Region


End Class
