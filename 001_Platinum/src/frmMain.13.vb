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
    ''' Drag-in-progress flag. MouseDownForDrag sets it and MouseUpForDrag clears it. Every
    ''' MouseMove and MouseUp handler below checks it, so the pointer only moves a control between
    ''' those two calls.
    ''' </summary>
    Private c804f025ad64506d9bc4a1d77449ccfc5 As Boolean
    ''' <summary>
    ''' Horizontal offset added to the pointer's form-client X in MouseMoveForDrag to get the
    ''' dragged control's new Left.
    ''' </summary>
    Private c115912fc9ee1d3feac8156606fcacbbb As Long
    ''' <summary>
    ''' Vertical offset added to the pointer's form-client Y in MouseMoveForDrag to get the dragged
    ''' control's new Top.
    ''' </summary>
    Private ca87ea23d5d3ac40ef63bd3920860d9dd As Long
    ''' <summary>
    ''' Customisation switch. While False, the Click handlers return before prompting and the drag
    ''' routines do nothing.
    ''' </summary>
    Private c24e388efe130fc5d52e3bd9a67cddb8b As Boolean
    Friend WithEvents c9727b0fbfb7268918a8c583be2f6add2 As System.Windows.Forms.SplitContainer
    Friend WithEvents c12b2b9323434a1de787efdd2c43c96a7 As System.Windows.Forms.TabControl
    Friend WithEvents cff7f562f64cd3aca7cf0081747e92bfd As System.Windows.Forms.TabPage
    Friend WithEvents c4147861afd466e1faf471cfa51f41ff1 As System.Windows.Forms.CheckBox
    Friend WithEvents c20914606527e5a49614f0ec7a18fe134 As System.Windows.Forms.CheckBox
    Friend WithEvents c9dcd765ab37821cd09b39681fb1e4ac7 As System.Windows.Forms.CheckBox
    Friend WithEvents c7c1a98329c09b1f9797bc46c0e715763 As System.Windows.Forms.CheckBox
    Friend WithEvents c400287fc0ea8e16e5cd6f70def2bc013 As System.Windows.Forms.CheckBox
    Friend WithEvents c8ee7ae18bd1f26972cacf1055c28ec79 As System.Windows.Forms.CheckBox
    Friend WithEvents cfc8660f5671f501100be43f0531aa584 As System.Windows.Forms.CheckBox
    Friend WithEvents c30af3a26eb036ffcc5be90b0e876a1ca As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Ends a drag only if one is in progress, so a plain click does not run the drop logic.
    ''' </summary>
    Private Sub cfc8660f5671f501100be43f0531aa584_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cfc8660f5671f501100be43f0531aa584.MouseUp
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseUpForDragCheckbox(Me.cfc8660f5671f501100be43f0531aa584, e)
        End If
    End Sub

    ''' <summary>
    ''' Asks for a new caption only while customisation is on.
    ''' </summary>
    Private Sub cfc8660f5671f501100be43f0531aa584_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cfc8660f5671f501100be43f0531aa584.Click
        ' Any error from a later statement is skipped and execution continues with the next one,
        ' so a failing step never stops the form.
        On Error Resume Next

        If c24e388efe130fc5d52e3bd9a67cddb8b = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", cfc8660f5671f501100be43f0531aa584.Text)
        ' Cancel also returns an empty string, so the prompt repeats until non-blank text is
        ' entered.
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", cfc8660f5671f501100be43f0531aa584.Text)
        End While
        strInput = Trim(strInput)

        ' Captions of 15 characters or fewer are kept whole. A 20-character caption becomes its
        ' first 15 characters.
        If Len(strInput) > 15 Then
            cfc8660f5671f501100be43f0531aa584.Text = strInput.Substring(0, 15)
        Else
            cfc8660f5671f501100be43f0531aa584.Text = strInput
        End If
    End Sub


    ''' <summary>
    ''' Only left-button presses are passed on to start a drag.
    ''' </summary>
    Private Sub c8ee7ae18bd1f26972cacf1055c28ec79_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c8ee7ae18bd1f26972cacf1055c28ec79.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.c8ee7ae18bd1f26972cacf1055c28ec79, e)
        End If
    End Sub

    ''' <summary>
    ''' MouseMove also fires when no button is held. The flag stops the checkbox from following the
    ''' pointer unless a drag was started.
    ''' </summary>
    Private Sub c8ee7ae18bd1f26972cacf1055c28ec79_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c8ee7ae18bd1f26972cacf1055c28ec79.MouseMove
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseMoveForDragCheckbox(Me.c8ee7ae18bd1f26972cacf1055c28ec79, e)
        End If
    End Sub

    Private Sub c8ee7ae18bd1f26972cacf1055c28ec79_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c8ee7ae18bd1f26972cacf1055c28ec79.MouseUp
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseUpForDragCheckbox(Me.c8ee7ae18bd1f26972cacf1055c28ec79, e)
        End If
    End Sub

    ''' <summary>
    ''' Same rename steps as the handler above: only when customisation is on, repeated until
    ''' non-blank, and cut to 15 characters when longer than 15.
    ''' </summary>
    Private Sub c8ee7ae18bd1f26972cacf1055c28ec79_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c8ee7ae18bd1f26972cacf1055c28ec79.Click
        On Error Resume Next

        If c24e388efe130fc5d52e3bd9a67cddb8b = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", c8ee7ae18bd1f26972cacf1055c28ec79.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", c8ee7ae18bd1f26972cacf1055c28ec79.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            c8ee7ae18bd1f26972cacf1055c28ec79.Text = strInput.Substring(0, 15)
        Else
            c8ee7ae18bd1f26972cacf1055c28ec79.Text = strInput
        End If
    End Sub

    Private Sub c400287fc0ea8e16e5cd6f70def2bc013_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c400287fc0ea8e16e5cd6f70def2bc013.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.c400287fc0ea8e16e5cd6f70def2bc013, e)
        End If
    End Sub

    Private Sub c400287fc0ea8e16e5cd6f70def2bc013_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c400287fc0ea8e16e5cd6f70def2bc013.MouseMove
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseMoveForDragCheckbox(Me.c400287fc0ea8e16e5cd6f70def2bc013, e)
        End If
    End Sub

    Private Sub c400287fc0ea8e16e5cd6f70def2bc013_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c400287fc0ea8e16e5cd6f70def2bc013.MouseUp
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseUpForDragCheckbox(Me.c400287fc0ea8e16e5cd6f70def2bc013, e)
        End If
    End Sub

    Private Sub c400287fc0ea8e16e5cd6f70def2bc013_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c400287fc0ea8e16e5cd6f70def2bc013.Click
        On Error Resume Next

        If c24e388efe130fc5d52e3bd9a67cddb8b = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", c400287fc0ea8e16e5cd6f70def2bc013.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", c400287fc0ea8e16e5cd6f70def2bc013.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            c400287fc0ea8e16e5cd6f70def2bc013.Text = strInput.Substring(0, 15)
        Else
            c400287fc0ea8e16e5cd6f70def2bc013.Text = strInput
        End If
    End Sub

    Private Sub c7c1a98329c09b1f9797bc46c0e715763_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c7c1a98329c09b1f9797bc46c0e715763.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.c7c1a98329c09b1f9797bc46c0e715763, e)
        End If
    End Sub

    Private Sub c7c1a98329c09b1f9797bc46c0e715763_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c7c1a98329c09b1f9797bc46c0e715763.MouseMove
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseMoveForDragCheckbox(Me.c7c1a98329c09b1f9797bc46c0e715763, e)
        End If
    End Sub

    Private Sub c7c1a98329c09b1f9797bc46c0e715763_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c7c1a98329c09b1f9797bc46c0e715763.MouseUp
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseUpForDragCheckbox(Me.c7c1a98329c09b1f9797bc46c0e715763, e)
        End If
    End Sub

    Private Sub c7c1a98329c09b1f9797bc46c0e715763_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c7c1a98329c09b1f9797bc46c0e715763.Click
        On Error Resume Next

        If c24e388efe130fc5d52e3bd9a67cddb8b = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", c7c1a98329c09b1f9797bc46c0e715763.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", c7c1a98329c09b1f9797bc46c0e715763.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            c7c1a98329c09b1f9797bc46c0e715763.Text = strInput.Substring(0, 15)
        Else
            c7c1a98329c09b1f9797bc46c0e715763.Text = strInput
        End If
    End Sub

    Private Sub c9dcd765ab37821cd09b39681fb1e4ac7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c9dcd765ab37821cd09b39681fb1e4ac7.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.c9dcd765ab37821cd09b39681fb1e4ac7, e)
        End If
    End Sub

    Private Sub c9dcd765ab37821cd09b39681fb1e4ac7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c9dcd765ab37821cd09b39681fb1e4ac7.MouseMove
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseMoveForDragCheckbox(Me.c9dcd765ab37821cd09b39681fb1e4ac7, e)
        End If
    End Sub

    Private Sub c9dcd765ab37821cd09b39681fb1e4ac7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c9dcd765ab37821cd09b39681fb1e4ac7.MouseUp
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseUpForDragCheckbox(Me.c9dcd765ab37821cd09b39681fb1e4ac7, e)
        End If
    End Sub

    Private Sub c9dcd765ab37821cd09b39681fb1e4ac7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c9dcd765ab37821cd09b39681fb1e4ac7.Click
        On Error Resume Next

        If c24e388efe130fc5d52e3bd9a67cddb8b = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", c9dcd765ab37821cd09b39681fb1e4ac7.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", c9dcd765ab37821cd09b39681fb1e4ac7.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            c9dcd765ab37821cd09b39681fb1e4ac7.Text = strInput.Substring(0, 15)
        Else
            c9dcd765ab37821cd09b39681fb1e4ac7.Text = strInput
        End If
    End Sub

    Private Sub c20914606527e5a49614f0ec7a18fe134_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c20914606527e5a49614f0ec7a18fe134.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.c20914606527e5a49614f0ec7a18fe134, e)
        End If
    End Sub

    Private Sub c20914606527e5a49614f0ec7a18fe134_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c20914606527e5a49614f0ec7a18fe134.MouseMove
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseMoveForDragCheckbox(Me.c20914606527e5a49614f0ec7a18fe134, e)
        End If
    End Sub

    Private Sub c20914606527e5a49614f0ec7a18fe134_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c20914606527e5a49614f0ec7a18fe134.MouseUp
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseUpForDragCheckbox(Me.c20914606527e5a49614f0ec7a18fe134, e)
        End If
    End Sub

    Private Sub c20914606527e5a49614f0ec7a18fe134_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c20914606527e5a49614f0ec7a18fe134.Click
        On Error Resume Next

        If c24e388efe130fc5d52e3bd9a67cddb8b = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", c20914606527e5a49614f0ec7a18fe134.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", c20914606527e5a49614f0ec7a18fe134.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            c20914606527e5a49614f0ec7a18fe134.Text = strInput.Substring(0, 15)
        Else
            c20914606527e5a49614f0ec7a18fe134.Text = strInput
        End If
    End Sub

    Private Sub c4147861afd466e1faf471cfa51f41ff1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c4147861afd466e1faf471cfa51f41ff1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MouseDownForDragCheckbox(Me.c4147861afd466e1faf471cfa51f41ff1, e)
        End If
    End Sub

    Private Sub c4147861afd466e1faf471cfa51f41ff1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c4147861afd466e1faf471cfa51f41ff1.MouseMove
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseMoveForDragCheckbox(Me.c4147861afd466e1faf471cfa51f41ff1, e)
        End If
    End Sub

    Private Sub c4147861afd466e1faf471cfa51f41ff1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles c4147861afd466e1faf471cfa51f41ff1.MouseUp
        If c804f025ad64506d9bc4a1d77449ccfc5 = True Then
            MouseUpForDragCheckbox(Me.c4147861afd466e1faf471cfa51f41ff1, e)
        End If
    End Sub

    Private Sub c4147861afd466e1faf471cfa51f41ff1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c4147861afd466e1faf471cfa51f41ff1.Click
        On Error Resume Next

        If c24e388efe130fc5d52e3bd9a67cddb8b = False Then Return

        Dim strInput As String
        strInput = InputBox("Please enter the new caption", "Customise", c4147861afd466e1faf471cfa51f41ff1.Text)
        While Trim(strInput) = ""
            strInput = InputBox("Please enter the new caption", "Customise", c4147861afd466e1faf471cfa51f41ff1.Text)
        End While
        strInput = Trim(strInput)

        If Len(strInput) > 15 Then
            c4147861afd466e1faf471cfa51f41ff1.Text = strInput.Substring(0, 15)
        Else
            c4147861afd466e1faf471cfa51f41ff1.Text = strInput
        End If
    End Sub


#Region "Functions/Subs for drag and drop"

    ''' <summary>
    ''' Starts dragging PassedControl, with PassedControl2 as a companion kept to its left. Does
    ''' nothing while customisation is off.
    ''' </summary>
    Public Sub MouseDownForDrag(ByRef PassedControl As Control, ByRef PassedControl2 As Control, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not c24e388efe130fc5d52e3bd9a67cddb8b = False Then
            c804f025ad64506d9bc4a1d77449ccfc5 = True
            ' Subtracting e.X keeps the grab point under the pointer, and subtracting the tab
            ' control and split container Lefts moves from form coordinates to the page. Example:
            ' pointer X 300, e.X 10, tab Left 5, split Left 200, PassedControl2 width 40 gives
            ' offset -10 - (5 + 200 - 40) = -175, so the new Left is 125.
            c115912fc9ee1d3feac8156606fcacbbb = -e.X - (Me.c12b2b9323434a1de787efdd2c43c96a7.Left + Me.c9727b0fbfb7268918a8c583be2f6add2.Left - PassedControl2.Width)
            ' Same idea vertically, with the tab page Top also removed. Example: e.Y 4 and Tops 5,
            ' 30 and 20 give offset -59, so pointer Y 120 places the control at Top 61.
            ca87ea23d5d3ac40ef63bd3920860d9dd = -e.Y - (Me.c12b2b9323434a1de787efdd2c43c96a7.Top + Me.c9727b0fbfb7268918a8c583be2f6add2.Top + Me.cff7f562f64cd3aca7cf0081747e92bfd.Top)
            Dim intClientSizeX As Integer ' Client space width to be used for cursor clipping rectangle  
            Dim intClientSizeY As Integer ' Client space height to be used for cursor clipping rectangle  
            Dim offsetFromTopLeftOfDraggedControlX As Integer
            Dim offsetFromTopLeftOfDraggedControlY As Integer
            ' Pointer position inside the dragged control, used as the left and top of the
            ' clipping rectangle.
            offsetFromTopLeftOfDraggedControlX = Me.PointToClient(MousePosition).X - PassedControl.Location.X
            offsetFromTopLeftOfDraggedControlY = Me.PointToClient(MousePosition).Y - PassedControl.Location.Y
            ' Form client width makes for a good clipping rectangle width  
            intClientSizeX = Me.ClientSize.Width - (PassedControl.Width - offsetFromTopLeftOfDraggedControlX)
            ' Form client height makes for a good clipping rectangle height  
            intClientSizeY = Me.ClientSize.Height - (PassedControl.Height - offsetFromTopLeftOfDraggedControlY)
            ' Set left and top of clipping rectangle to the offset of the mouse within the dragged control  
            Dim clipRectangle As New Rectangle(offsetFromTopLeftOfDraggedControlX, offsetFromTopLeftOfDraggedControlY, intClientSizeX, intClientSizeY)
            ' Convert to screen coordinates and do the clipping  
            Cursor.Clip = Me.RectangleToScreen(clipRectangle)
            ' Cursor.Clip confines the pointer across the whole screen. It stays in force until it
            ' is set back to Nothing, as MouseUpForDrag does when the drop finishes.
            PassedControl.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Drops the control and pulls it back inside the tab page. Only the right and bottom edges are
    ''' enforced.
    ''' </summary>
    Private Sub MouseUpForDrag(ByRef PassedControl As Control, ByRef PassedControl2 As Control, ByVal e As System.Windows.Forms.MouseEventArgs)
        If c24e388efe130fc5d52e3bd9a67cddb8b = False Then Exit Sub
        ' Example: page width 400 at Left 0 and control width 80. A Left above 320 is reset to
        ' 300, leaving a 20 px margin.
        If PassedControl.Left > cff7f562f64cd3aca7cf0081747e92bfd.Width - PassedControl.Width Then
            'Too far right, so move it back inside the page and keep the other control on its left
            PassedControl.Left = cff7f562f64cd3aca7cf0081747e92bfd.Left + cff7f562f64cd3aca7cf0081747e92bfd.Width - PassedControl.Width - 20
            ' Keeps the companion 5 px to the left of the moved control.
            PassedControl2.Left = PassedControl.Left - (PassedControl2.Width + 5)
        End If
        ' Example: page Top 0 and Height 300. Any Top above 250 is clamped to 250.
        If PassedControl.Top > cff7f562f64cd3aca7cf0081747e92bfd.Top + cff7f562f64cd3aca7cf0081747e92bfd.Height - 50 Then
            'Too far down, so move it back up
            PassedControl.Top = cff7f562f64cd3aca7cf0081747e92bfd.Top + cff7f562f64cd3aca7cf0081747e92bfd.Height - 50
            PassedControl2.Left = PassedControl.Left - (PassedControl2.Width + 5)
            ' Keeps the companion 3 px lower than the control, matching MouseMoveForDrag.
            PassedControl2.Top = PassedControl.Top + 3
        End If
        ' The flag and the clip are cleared only after clamping. Once the flag is False, the
        ' MouseMove handlers stop calling the reposition routine.
        c804f025ad64506d9bc4a1d77449ccfc5 = False
        Cursor.Clip = Nothing
        PassedControl.Invalidate()
    End Sub

    ''' <summary>
    ''' Moves the control to the pointer plus the offsets stored at mouse down, and carries the
    ''' companion along.
    ''' </summary>
    Private Sub MouseMoveForDrag(ByRef PassedControl As Control, ByRef PassedControl2 As Control, ByVal e As System.Windows.Forms.MouseEventArgs)
        If c24e388efe130fc5d52e3bd9a67cddb8b = False Then Exit Sub
        Dim mousePoint As Point
        mousePoint = New Point
        mousePoint = Me.PointToClient(MousePosition)
        ' CInt does not overflow here, because both offsets were built from Integer-sized values.
        mousePoint.Offset(CInt(c115912fc9ee1d3feac8156606fcacbbb), CInt(ca87ea23d5d3ac40ef63bd3920860d9dd))
        PassedControl.Location = mousePoint
        ' Example: control at (125, 61) with a companion 40 px wide puts the companion at (80,
        ' 64).
        PassedControl2.Left = PassedControl.Left - (PassedControl2.Width + 5)
        PassedControl2.Top = PassedControl.Top + 3
    End Sub

#End Region


End Class
