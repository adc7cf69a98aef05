' Lets a control be dragged with the mouse while DragEnabled is set, and hides a button after it
' starts the licence check for the strips tab page. Mouse down stores a grab offset and clips the
' cursor. Mouse move places the control at the cursor plus that offset. Mouse up pulls the control
' back inside the tab page and frees the cursor. The three handlers share mouseX, mouseY and
' isMouseDown, so down must come before move and up.
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports DevExpress.Data.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
Imports DevExpress.XtraScheduler
Imports DevExpress.XtraScheduler.Reporting
Imports DevExpress.XtraSpellChecker
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraBars


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Dim isMouseDown As Boolean
    Dim mouseX As Long
    Dim mouseY As Long
    Dim DragEnabled As Boolean

    Friend WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents tabStrips As System.Windows.Forms.TabControl
    Friend WithEvents tbpgxStrips As System.Windows.Forms.TabPage
    Friend WithEvents foo As System.Windows.Forms.Button

    Public Sub MouseDownForDragCheckbox(ByRef PassedControl As Control, ByVal e As MouseEventArgs)
        If DragEnabled = False Then Exit Sub
        isMouseDown = True
        ' The offset is the negated grab point less the nested container offsets. For example, e.X
        ' = 5 with lefts 10, 0 and 4 gives -19.
        mouseX = (0 - e.X) - (tabStrips.Left + SplitMain.Left + tbpgxStrips.Left)
        mouseY = (0 - e.Y) - (tabStrips.Top + SplitMain.Top + tbpgxStrips.Top)
        Dim clipLeft As Integer = PointToClient(MousePosition).X - PassedControl.Location.X
        Dim clipTop As Integer = PointToClient(MousePosition).Y - PassedControl.Location.Y
        ' The clip area is the client size shrunk by the control's size.
        Dim clipWidth As Integer = Me.ClientSize.Width - PassedControl.Width
        Dim clipHeight As Integer = Me.ClientSize.Height - PassedControl.Height
        Dim r As System.Drawing.Rectangle = New Rectangle(clipLeft, clipTop, clipWidth, clipHeight)
        ' Cursor.Clip takes screen coordinates, so the client rectangle is converted first.
        Cursor.Clip = Me.RectangleToScreen(r)
        PassedControl.Invalidate()
    End Sub

    Private Sub MouseUpForDragCheckbox(ByRef PassedControl As Control, ByVal e As MouseEventArgs)
        If DragEnabled = False Then Exit Sub
        ' A control past the right edge is put back with a 20-pixel margin.
        If PassedControl.Left > tbpgxStrips.Width - PassedControl.Width Then PassedControl.Left = tbpgxStrips.Left + tbpgxStrips.Width - PassedControl.Width - 20
        ' The top is capped 50 pixels above the tab page bottom.
        If PassedControl.Top > tbpgxStrips.Top + tbpgxStrips.Height - 50 Then PassedControl.Top = tbpgxStrips.Top + tbpgxStrips.Height - 50
        isMouseDown = False
        Dim x As New System.Drawing.Rectangle
        ' An empty rectangle lifts the cursor clip.
        Cursor.Clip = x
        PassedControl.Invalidate()
    End Sub

    Private Sub MouseMoveForDragCheckbox(ByRef PassedControl As Control, ByVal e As MouseEventArgs)
        If DragEnabled = False Then
            Exit Sub
        End If
        Dim loc As New Point
        loc = PointToClient(MousePosition)
        ' Adding the stored offset, such as -19, turns the cursor position into the control's new
        ' location.
        loc.Offset(mouseX, mouseY)
        PassedControl.Location = loc
    End Sub

    Private Sub CheckLicencesAndActivateAll(sender As Object, e As EventArgs) Handles foo.Click
        CheckLicencesAndActivate(tbpgxStrips.Name.ToString())
        foo.Visible = False
    End Sub

End Class
