Imports System.Drawing.Printing
Imports DevExpress.XtraScheduler
Imports System.Data.SqlClient
Imports DevExpress.Utils
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on SetDefaultValuesToControls attaches to
    ''' whatever button this field holds. Assigning another button to the field moves the Click
    ''' handler to that button.
    ''' </summary>
    Friend WithEvents btnDefaultValues As System.Windows.Forms.Button

    ''' <summary>
    ''' Resets and hides one field per confirmation. The target is the control the fields context
    ''' menu was shown on, which need not be the control that has focus.
    ''' </summary>
    Private Sub SetDefaultValuesToControls(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultValues.Click
        ' An error while resetting a field is reported and the field stays visible; the refresh
        ' at the end is then skipped.
        On Error GoTo ErrReset
        ' Only an explicit Yes continues. No leaves every field untouched and also skips the
        ' refresh.
        If MsgBox("Sei sicuro di voler inserire i valori predefiniti ?", MsgBoxStyle.YesNo, "Patient Management") = MsgBoxResult.No Then Exit Sub
        ' Fields are matched by the Name string of the control the context menu was opened on. If
        ' a control is renamed in the designer, it matches no case: nothing is reset or hidden,
        ' but the page and field list are still refreshed.
        Select Case cmsCampi.SourceControl.Name
            ' SourceControl is the control the menu was opened over. If the menu was shown without
            ' one, reading its Name raises an error that jumps to ErrReset, so the user sees the
            ' message and nothing is reset.
            Case "txtPrestazioniFisse"
                ' Each case resets the field first and then hides both the field and its label. A
                ' new field needs a case here with its exact control name, plus a matching control
                ' and label pair.
                TxtClear("ValoriPredefiniti", Me, txtPrestazioniFisse, "Prestazioni", lblPrestazioniFisse)
                ' Both Visible flags sit on one line after TxtClear, so an error raised inside
                ' TxtClear leaves the field and its label on screen together.
                txtPrestazioniFisse.Visible = False : lblPrestazioniFisse.Visible = False
            ' The two Salute non Registrata fields share a caption stem and differ only in the
            ' suffix in brackets, which is what tells their labels apart after a reset.
            Case "txtSaluteNoRegCA"
                TxtClear("ValoriPredefiniti", Me, txtSaluteNoRegCA, "Salute non Registrata (CA)", lblSaluteNoRegCA)
                txtSaluteNoRegCA.Visible = False : lblSaluteNoRegCA.Visible = False
            Case "txtSaluteNoRegQR"
                TxtClear("ValoriPredefiniti", Me, txtSaluteNoRegQR, "Salute non Registrata (QR)", lblSaluteNoRegQR)
                txtSaluteNoRegQR.Visible = False : lblSaluteNoRegQR.Visible = False
            Case "txtOnorario"
                TxtClear("ValoriPredefiniti", Me, txtOnorario, "Onorario", lblOnorario)
                txtOnorario.Visible = False : lblOnorario.Visible = False
            Case "txtCentroRiferimento"
                TxtClear("ValoriPredefiniti", Me, txtCentroRiferimento, "Cent. Rif.", lblCentroRiferimento)
                txtCentroRiferimento.Visible = False : lblCentroRiferimento.Visible = False
            Case "txtCausaleInvio"
                TxtClear("ValoriPredefiniti", Me, txtCausaleInvio, "Causale Invio", lblCausaleInvio)
                txtCausaleInvio.Visible = False : lblCausaleInvio.Visible = False
            ' This address field and the next three all reset their labels to the same caption,
            ' Indirizzo. After a reset, the labels alone no longer show which address each field
            ' holds.
            Case "txtIndirizzoRifPsicClin"
                TxtClear("ValoriPredefiniti", Me, txtIndirizzoRifPsicClin, "Indirizzo", lblIndirizzoRifPsicClin)
                txtIndirizzoRifPsicClin.Visible = False : lblIndirizzoRifPsicClin.Visible = False
            Case "txtIndirizzoSalNoReg"
                TxtClear("ValoriPredefiniti", Me, txtIndirizzoSalNoReg, "Indirizzo", lblIndirizzoSalNoReg)
                txtIndirizzoSalNoReg.Visible = False : lblIndirizzoSalNoReg.Visible = False
            Case "txtIndirizzoCentroRif"
                TxtClear("ValoriPredefiniti", Me, txtIndirizzoCentroRif, "Indirizzo", lblIndirizzoCentroRif)
                txtIndirizzoCentroRif.Visible = False : lblIndirizzoCentroRif.Visible = False
            Case "txtIndirizzoPatOrg"
                TxtClear("ValoriPredefiniti", Me, txtIndirizzoPatOrg, "Indirizzo", lblIndirizzoPatOrg)
                txtIndirizzoPatOrg.Visible = False : lblIndirizzoPatOrg.Visible = False
            ' For txtCampo11 to txtCampo22 the caption is the control name without its txt prefix,
            ' so resetting txtCampo11 leaves lblCampo11 reading Campo11.
            Case "txtCampo11"
                TxtClear("ValoriPredefiniti", Me, txtCampo11, "Campo11", lblCampo11)
                txtCampo11.Visible = False : lblCampo11.Visible = False
            Case "txtCampo12"
                TxtClear("ValoriPredefiniti", Me, txtCampo12, "Campo12", lblCampo12)
                txtCampo12.Visible = False : lblCampo12.Visible = False
            Case "txtCampo13"
                TxtClear("ValoriPredefiniti", Me, txtCampo13, "Campo13", lblCampo13)
                txtCampo13.Visible = False : lblCampo13.Visible = False
            Case "txtCampo14"
                TxtClear("ValoriPredefiniti", Me, txtCampo14, "Campo14", lblCampo14)
                txtCampo14.Visible = False : lblCampo14.Visible = False
            Case "txtCampo15"
                TxtClear("ValoriPredefiniti", Me, txtCampo15, "Campo15", lblCampo15)
                txtCampo15.Visible = False : lblCampo15.Visible = False
            Case "txtCampo16"
                TxtClear("ValoriPredefiniti", Me, txtCampo16, "Campo16", lblCampo16)
                txtCampo16.Visible = False : lblCampo16.Visible = False
            Case "txtCampo17"
                TxtClear("ValoriPredefiniti", Me, txtCampo17, "Campo17", lblCampo17)
                txtCampo17.Visible = False : lblCampo17.Visible = False
            Case "txtCampo18"
                TxtClear("ValoriPredefiniti", Me, txtCampo18, "Campo18", lblCampo18)
                txtCampo18.Visible = False : lblCampo18.Visible = False
            Case "txtCampo19"
                TxtClear("ValoriPredefiniti", Me, txtCampo19, "Campo19", lblCampo19)
                txtCampo19.Visible = False : lblCampo19.Visible = False
            Case "txtCampo20"
                TxtClear("ValoriPredefiniti", Me, txtCampo20, "Campo20", lblCampo20)
                txtCampo20.Visible = False : lblCampo20.Visible = False
            Case "txtCampo21"
                TxtClear("ValoriPredefiniti", Me, txtCampo21, "Campo21", lblCampo21)
                txtCampo21.Visible = False : lblCampo21.Visible = False
            Case "txtCampo22"
                TxtClear("ValoriPredefiniti", Me, txtCampo22, "Campo22", lblCampo22)
                txtCampo22.Visible = False : lblCampo22.Visible = False
            Case "chkOpzione1"
                ' These options have no separate caption label, so Nothing is passed and only the
                ' control itself is hidden.
                TxtClear("ValoriPredefiniti", Me, chkOpzione1, "chkOpzione1", Nothing)
                chkOpzione1.Visible = False
            Case "chkOpzione2"
                TxtClear("ValoriPredefiniti", Me, chkOpzione2, "chkOpzione2", Nothing)
                chkOpzione2.Visible = False
            Case "chkOpzione3"
                TxtClear("ValoriPredefiniti", Me, chkOpzione3, "chkOpzione3", Nothing)
                chkOpzione3.Visible = False
            Case "chkOpzione4"
                TxtClear("ValoriPredefiniti", Me, chkOpzione4, "chkOpzione4", Nothing)
                chkOpzione4.Visible = False
            Case "chkOpzione5"
                TxtClear("ValoriPredefiniti", Me, chkOpzione5, "chkOpzione5", Nothing)
                chkOpzione5.Visible = False
            Case "chkOpzione6"
                TxtClear("ValoriPredefiniti", Me, chkOpzione6, "chkOpzione6", Nothing)
                chkOpzione6.Visible = False
            Case "chkOpzione7"
                TxtClear("ValoriPredefiniti", Me, chkOpzione7, "chkOpzione7", Nothing)
                chkOpzione7.Visible = False
            Case "chkOpzione8"
                TxtClear("ValoriPredefiniti", Me, chkOpzione8, "chkOpzione8", Nothing)
                chkOpzione8.Visible = False
            Case "chkOpzione9"
                TxtClear("ValoriPredefiniti", Me, chkOpzione9, "chkOpzione9", Nothing)
                chkOpzione9.Visible = False
            Case "chkOpzione10"
                TxtClear("ValoriPredefiniti", Me, chkOpzione10, "chkOpzione10", Nothing)
                chkOpzione10.Visible = False
            Case "chkOpzione11"
                TxtClear("ValoriPredefiniti", Me, chkOpzione11, "chkOpzione11", Nothing)
                chkOpzione11.Visible = False
            Case "chkOpzione12"
                TxtClear("ValoriPredefiniti", Me, chkOpzione12, "chkOpzione12", Nothing)
                chkOpzione12.Visible = False
            ' mskCampo1 to mskCampo7 reset their labels to Maschera plus the number, so choosing
            ' mskCampo3 leaves lblMskCampo3 reading Maschera3.
            Case "mskCampo1"
                TxtClear("ValoriPredefiniti", Me, mskCampo1, "Maschera1", lblMskCampo1)
                mskCampo1.Visible = False : lblMskCampo1.Visible = False
            Case "mskCampo2"
                TxtClear("ValoriPredefiniti", Me, mskCampo2, "Maschera2", lblMskCampo2)
                mskCampo2.Visible = False : lblMskCampo2.Visible = False
            Case "mskCampo3"
                TxtClear("ValoriPredefiniti", Me, mskCampo3, "Maschera3", lblMskCampo3)
                mskCampo3.Visible = False : lblMskCampo3.Visible = False
            Case "mskCampo4"
                TxtClear("ValoriPredefiniti", Me, mskCampo4, "Maschera4", lblMskCampo4)
                mskCampo4.Visible = False : lblMskCampo4.Visible = False
            Case "mskCampo5"
                TxtClear("ValoriPredefiniti", Me, mskCampo5, "Maschera5", lblMskCampo5)
                mskCampo5.Visible = False : lblMskCampo5.Visible = False
            Case "mskCampo6"
                TxtClear("ValoriPredefiniti", Me, mskCampo6, "Maschera6", lblMskCampo6)
                mskCampo6.Visible = False : lblMskCampo6.Visible = False
            Case "mskCampo7"
                TxtClear("ValoriPredefiniti", Me, mskCampo7, "Maschera7", lblMskCampo7)
                mskCampo7.Visible = False : lblMskCampo7.Visible = False
            ' From mskCampo8 on, the caption is the control name itself, so choosing mskCampo8
            ' leaves lblMskCampo8 reading mskCampo8 rather than a Maschera caption.
            Case "mskCampo8"
                TxtClear("ValoriPredefiniti", Me, mskCampo8, "mskCampo8", lblMskCampo8)
                mskCampo8.Visible = False : lblMskCampo8.Visible = False
            Case "mskCampo9"
                TxtClear("ValoriPredefiniti", Me, mskCampo9, "mskCampo9", lblMskCampo9)
                mskCampo9.Visible = False : lblMskCampo9.Visible = False
            Case "mskCampo10"
                TxtClear("ValoriPredefiniti", Me, mskCampo10, "mskCampo10", lblMskCampo10)
                mskCampo10.Visible = False : lblMskCampo10.Visible = False
            Case "mskCampo11"
                TxtClear("ValoriPredefiniti", Me, mskCampo11, "mskCampo11", lblMskCampo11)
                mskCampo11.Visible = False : lblMskCampo11.Visible = False
            Case "mskCampo12"
                TxtClear("ValoriPredefiniti", Me, mskCampo12, "mskCampo12", lblMskCampo12)
                mskCampo12.Visible = False : lblMskCampo12.Visible = False
            Case "mskCampo13"
                TxtClear("ValoriPredefiniti", Me, mskCampo13, "mskCampo13", lblMskCampo13)
                mskCampo13.Visible = False : lblMskCampo13.Visible = False
            Case "mskCampo14"
                TxtClear("ValoriPredefiniti", Me, mskCampo14, "mskCampo14", lblMskCampo14)
                mskCampo14.Visible = False : lblMskCampo14.Visible = False
            Case "mskCampo15"
                TxtClear("ValoriPredefiniti", Me, mskCampo15, "mskCampo15", lblMskCampo15)
                mskCampo15.Visible = False : lblMskCampo15.Visible = False
            Case "mskCampo16"
                TxtClear("ValoriPredefiniti", Me, mskCampo16, "mskCampo16", lblMskCampo16)
                mskCampo16.Visible = False : lblMskCampo16.Visible = False
            Case "mskCampo17"
                TxtClear("ValoriPredefiniti", Me, mskCampo17, "mskCampo17", lblMskCampo17)
                mskCampo17.Visible = False : lblMskCampo17.Visible = False
            Case "mskCampo18"
                TxtClear("ValoriPredefiniti", Me, mskCampo18, "mskCampo18", lblMskCampo18)
                mskCampo18.Visible = False : lblMskCampo18.Visible = False
            Case "mskCampo19"
                TxtClear("ValoriPredefiniti", Me, mskCampo19, "mskCampo19", lblMskCampo19)
                mskCampo19.Visible = False : lblMskCampo19.Visible = False
        End Select

        ' This replaces the ErrReset handler. From here any error in the refresh is ignored and
        ' execution goes on with the next statement, so refresh failures never reach the message
        ' box.
        On Error Resume Next
        ' Control.Refresh invalidates the page and its children and repaints them at once, so the
        ' hidden field disappears from the page before the list below is rebuilt.
        RefreshTabPage(Me, tabPageCampi)
        ' The visible-fields list is rebuilt after the Visible flags are set above, so the hidden
        ' field drops out of it. Moving this before the Select Case would leave that field listed.
        Me.RefreshFieldsCombo(tabPageCampi, cboCampiVisibili)
        ' Without this exit the success path would fall through into ErrReset and show a message
        ' box with an empty description.
        Exit Sub

' Reached only through the On Error jump. While this handler runs, a further error is not caught
' here again but passes up to the caller of the Click handler.
ErrReset:
        ' Err.Description carries the text of whatever failed during the reset. The title matches
        ' the confirmation prompt's title, so both boxes read as the same feature.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Patient Management")
    End Sub

    ' Puts a field back to its default value: empty, with its label's caption.
    Private Sub TxtClear(ByVal group As String, ByVal frm As Form, ByVal field As Control, ByVal caption As String, ByVal label As Control)
        ' For a masked box, an empty Text leaves only the mask's literals and prompt characters on
        ' screen. For a check box it empties the caption and leaves the Checked state as it was.
        field.Text = ""
        ' The label's caption is overwritten with the caption argument whatever it showed before,
        ' so a label changed at run time goes back to the fixed text given by the caller.
        label.Text = caption
    End Sub

    Private Sub RefreshTabPage(ByVal frm As Form, ByVal page As Control)
        page.Refresh()
    End Sub

    ' Lists the fields of the page that are not hidden.
    Private Sub RefreshFieldsCombo(ByVal page As Control, ByVal combo As ComboBox)
        ' The list is cleared and rebuilt on every call, so items never pile up across repeated
        ' resets. Clearing also drops the current selection, which leaves SelectedIndex at -1.
        combo.Items.Clear()
        ' Controls holds only the page's direct children, so a field placed inside a panel or
        ' group box on the page is never listed, whatever its visibility.
        For Each field As Control In page.Controls
            ' Visible reads False whenever a parent is not shown, so if the page is not the
            ' selected tab every field fails this test and the list comes out empty. Labels,
            ' including any subclass of Label, are left out, and the items are control names such
            ' as txtCampo11, not captions.
            If Not TypeOf field Is Label AndAlso field.Visible Then combo.Items.Add(field.Name)
        Next
    End Sub

End Class
