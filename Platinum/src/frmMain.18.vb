' Context-menu and button handlers let the user rearrange, save and hide this form's fields at run
' time. The tab-order item asks for a new position for the control the menu was opened on. It
' shifts that control's siblings with ReorderTabIndex and then assigns the position. The layout
' buttons pass every control in the clicked button's container to SaveControlLayout. The remove
' item hides the menu's source control and passes it to SetControlVisible.
Imports A.StringResources
Imports A.TabOrderHelper

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs under On Error Resume Next, so a failing statement, such as a conversion or a null
    ''' SourceControl, is skipped and the next one runs rather than raising.
    ''' </summary>
    Private Sub mnuChangeTabIndex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabOrder.Click
        On Error Resume Next

        ' The current TabIndex is offered as the default answer, so pressing OK without editing
        ' keeps the same number, though ReorderTabIndex still runs.
        Dim s As String = InputBox(GetString(143278), GetString(142623), cmsUserDefined.SourceControl.TabIndex)

        ' Cancel returns an empty string, which is not numeric, so the prompt comes back. The loop
        ' ends only on a numeric entry that rounds to a valid, non-negative tab position. A decimal
        ' entry passes the check and is rounded when assigned, so "3.6" becomes 4.
        Do While Not IsNumeric(s) OrElse Math.Round(CDbl(s)) < 0 OrElse Math.Round(CDbl(s)) > Integer.MaxValue
            s = InputBox(GetString(143278), GetString(142623), cmsUserDefined.SourceControl.TabIndex)
        Loop

        ' Picks the field by matching the source control's Name against resource strings. 42
        ' controls are listed, and a control whose name matches none is left unchanged.
        Select Case cmsUserDefined.SourceControl.Name
            ' s is converted implicitly to Integer for both the parameter and the property. With
            ' txtEntry1 at 2 and input 5, siblings at 5 and 6 move to 6 and 7, then txtEntry1
            ' takes 5.
            Case GetString(136504) : ReorderTabIndex(s, Me, txtEntry1) : txtEntry1.TabIndex = s
            Case GetString(136478) : ReorderTabIndex(s, Me, txtEntry2) : txtEntry2.TabIndex = s
            Case GetString(136452) : ReorderTabIndex(s, Me, txtEntry3) : txtEntry3.TabIndex = s
            Case GetString(136426) : ReorderTabIndex(s, Me, txtEntry4) : txtEntry4.TabIndex = s
            Case GetString(136400) : ReorderTabIndex(s, Me, txtEntry5) : txtEntry5.TabIndex = s
            Case GetString(136374) : ReorderTabIndex(s, Me, txtEntry6) : txtEntry6.TabIndex = s
            Case GetString(136348) : ReorderTabIndex(s, Me, txtEntry7) : txtEntry7.TabIndex = s
            Case GetString(136322) : ReorderTabIndex(s, Me, txtEntry8) : txtEntry8.TabIndex = s
            Case GetString(136296) : ReorderTabIndex(s, Me, txtEntry9) : txtEntry9.TabIndex = s
            Case GetString(136266) : ReorderTabIndex(s, Me, txtEntry10) : txtEntry10.TabIndex = s
            Case GetString(136236) : ReorderTabIndex(s, Me, txtEntry11) : txtEntry11.TabIndex = s
            Case GetString(136206) : ReorderTabIndex(s, Me, txtEntry12) : txtEntry12.TabIndex = s
            Case GetString(136176) : ReorderTabIndex(s, Me, txtEntry13) : txtEntry13.TabIndex = s
            Case GetString(136146) : ReorderTabIndex(s, Me, txtEntry14) : txtEntry14.TabIndex = s
            Case GetString(136116) : ReorderTabIndex(s, Me, txtEntry15) : txtEntry15.TabIndex = s
            Case GetString(136056) : ReorderTabIndex(s, Me, txtEntry16) : txtEntry16.TabIndex = s
            Case GetString(136001) : ReorderTabIndex(s, Me, txtEntry17) : txtEntry17.TabIndex = s
            Case GetString(135583) : ReorderTabIndex(s, Me, chkOption1) : chkOption1.TabIndex = s
            Case GetString(135559) : ReorderTabIndex(s, Me, chkOption2) : chkOption2.TabIndex = s
            Case GetString(135535) : ReorderTabIndex(s, Me, chkOption3) : chkOption3.TabIndex = s
            Case GetString(135511) : ReorderTabIndex(s, Me, chkOption4) : chkOption4.TabIndex = s
            Case GetString(135487) : ReorderTabIndex(s, Me, chkOption5) : chkOption5.TabIndex = s
            Case GetString(135463) : ReorderTabIndex(s, Me, chkOption6) : chkOption6.TabIndex = s
            Case GetString(135439) : ReorderTabIndex(s, Me, chkOption7) : chkOption7.TabIndex = s
            Case GetString(135415) : ReorderTabIndex(s, Me, chkOption8) : chkOption8.TabIndex = s
            Case GetString(135391) : ReorderTabIndex(s, Me, chkOption9) : chkOption9.TabIndex = s
            Case GetString(135363) : ReorderTabIndex(s, Me, chkOption10) : chkOption10.TabIndex = s
            Case GetString(135346) : ReorderTabIndex(s, Me, mtbEntry1) : mtbEntry1.TabIndex = s
            Case GetString(135316) : ReorderTabIndex(s, Me, mtbEntry2) : mtbEntry2.TabIndex = s
            Case GetString(135286) : ReorderTabIndex(s, Me, mtbEntry3) : mtbEntry3.TabIndex = s
            Case GetString(135256) : ReorderTabIndex(s, Me, mtbEntry4) : mtbEntry4.TabIndex = s
            Case GetString(135226) : ReorderTabIndex(s, Me, mtbEntry5) : mtbEntry5.TabIndex = s
            Case GetString(136103) : ReorderTabIndex(s, Me, mtbEntry6) : mtbEntry6.TabIndex = s
            Case GetString(135969) : ReorderTabIndex(s, Me, mtbEntry7) : mtbEntry7.TabIndex = s
            Case GetString(135928) : ReorderTabIndex(s, Me, mtbEntry8) : mtbEntry8.TabIndex = s
            Case GetString(135887) : ReorderTabIndex(s, Me, mtbEntry9) : mtbEntry9.TabIndex = s
            Case GetString(135846) : ReorderTabIndex(s, Me, mtbEntry10) : mtbEntry10.TabIndex = s
            Case GetString(135805) : ReorderTabIndex(s, Me, mtbEntry11) : mtbEntry11.TabIndex = s
            Case GetString(135764) : ReorderTabIndex(s, Me, mtbEntry12) : mtbEntry12.TabIndex = s
            Case GetString(135723) : ReorderTabIndex(s, Me, mtbEntry13) : mtbEntry13.TabIndex = s
            Case GetString(135682) : ReorderTabIndex(s, Me, mtbEntry14) : mtbEntry14.TabIndex = s
            Case GetString(135639) : ReorderTabIndex(s, Me, mtbEntry15) : mtbEntry15.TabIndex = s
        End Select
    End Sub

    ' Saves where each field of the button's page stands and what it reads, in form_details.
    Private Sub btnSaveLayout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveLayout.Click, btnSaveLayoutGeneral.Click
        ' The sender's Parent is used, so each of the two buttons saves only the controls in its
        ' own container, the button itself included, each with its Text.
        For Each ctl As Control In CType(sender, Control).Parent.Controls
            SaveControlLayout(Me, ctl, ctl.Text)
        Next
    End Sub

    ' Hides the field the menu was opened on, and keeps it hidden in form_details.
    Private Sub Remove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Remove.Click
        ' Both statements act on the control the menu was opened on, so the field disappears at
        ' once and is then passed with 0 to SetControlVisible.
        cmsUserDefined.SourceControl.Visible = False
        SetControlVisible(0, Me, cmsUserDefined.SourceControl)
    End Sub

    ' Makes room at tab position newIndex: the other controls of the field's container from that
    ' position on move one place on.
    Private Sub ReorderTabIndex(ByVal newIndex As Integer, ByVal frm As Form, ByVal field As Control)
        ' Only controls sharing the field's container are shifted, since tab order is kept per
        ' container. A field with no parent falls back to the form's own controls.
        For Each other As Control In If(field.Parent, frm).Controls
            ' The field is skipped so it is not moved, and >= also moves the control now at
            ' newIndex. With siblings at 3, 4 and 7 and newIndex 4, they become 3, 5 and 8.
            If other IsNot field AndAlso other.TabIndex >= newIndex Then other.TabIndex += 1
        Next
    End Sub

End Class
