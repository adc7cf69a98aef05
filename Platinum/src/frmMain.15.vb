' Makes chosen fields of the main form bold and then puts the form into its expanded state.
' expandTab picks a set of fields by the section code "3" or "2". It passes each field to setFont,
' which gives the field a bold copy of the form's font and, for most labels and check boxes, sets
' their caption again. expandTab then does these steps in order: it hides four panels, clears
' blnIsExpandFP, closes frmOmniscanDocExcerpt, calls LoadSignature and writes an audit entry. If
' any step throws, the Catch closes the excerpt form and reports the error through
' CreateErrorEMailMessage.
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' expandTab sets this to False along with hiding the four panels, but only when the restyling
    ''' before it finished without an exception. If a field throws, the flag keeps its old value.
    ''' </summary>
    Private blnIsExpandFP As Boolean
    ' Folder of the program and code of the signed-in user, for the signature.
    Private G_AppPath As String = Application.StartupPath
    Private G_UserCode As String = ""

#Region " Methods "
    ''' <summary>
    ''' Restyles the fields of section sTabMain and then collapses the form's extra panels. The code
    ''' is compared as an exact string. "3" and "2" each restyle their own set of fields. Any other
    ''' value, such as "1" or " 3", skips the restyling but still hides the panels, closes the
    ''' excerpt form, loads the signature and writes the audit entry. Calling it again with the same
    ''' code gives the same result, because each call builds the same bold font again.
    ''' </summary>
    Private Sub expandTab(ByVal sTabMain As String)
        Dim lSignNo As Long
        Dim sSignPath As String
        Dim sSql As String = ""
        Dim sSignCode As String = ""
        Dim sUserCode As String = G_UserCode
        ' The signature path is the program folder. Together with lSignNo 0 and the empty
        ' sSignCode, these are the values LoadSignature receives at the end.
        sSignPath = G_AppPath & ""
        lSignNo = 0

        ' The whole body sits in one Try, including the panel hiding and the audit entry. An
        ' exception on any field therefore stops every later step and jumps to the Catch.
        Try
            ' One Control-typed variable carries each field into setFont and back. The CType on
            ' the third line of each group works because setFont only changes properties of the
            ' control, so ModifyText still holds that same control.
            Dim ModifyText As System.Windows.Forms.Control

            Select Case sTabMain

                ' Section "3" restyles the larger set of fields. Text boxes and masked text boxes
                ' get an empty caption, so their contents stay as entered. Labels and check boxes
                ' get their own current Text back.
                Case "3"

                    ' txtCCN1 through txtCCN10 all get the same bold restyle. The empty caption
                    ' leaves whatever the user typed in them.
                    ModifyText = txtCCN1
                    setFont(Me, ModifyText, "")
                    txtCCN1 = CType(ModifyText, TextBox)
                    ModifyText = txtCCN2
                    setFont(Me, ModifyText, "")
                    txtCCN2 = CType(ModifyText, TextBox)
                    ModifyText = txtCCN3
                    setFont(Me, ModifyText, "")
                    txtCCN3 = CType(ModifyText, TextBox)
                    ModifyText = txtCCN4
                    setFont(Me, ModifyText, "")
                    txtCCN4 = CType(ModifyText, TextBox)
                    ModifyText = txtCCN5
                    setFont(Me, ModifyText, "")
                    txtCCN5 = CType(ModifyText, TextBox)
                    ModifyText = txtCCN6
                    setFont(Me, ModifyText, "")
                    txtCCN6 = CType(ModifyText, TextBox)
                    ModifyText = txtCCN7
                    setFont(Me, ModifyText, "")
                    txtCCN7 = CType(ModifyText, TextBox)
                    ModifyText = txtCCN8
                    setFont(Me, ModifyText, "")
                    txtCCN8 = CType(ModifyText, TextBox)
                    ModifyText = txtCCN9
                    setFont(Me, ModifyText, "")
                    txtCCN9 = CType(ModifyText, TextBox)
                    ModifyText = txtCCN10
                    setFont(Me, ModifyText, "")
                    txtCCN10 = CType(ModifyText, TextBox)
                    ModifyText = txtIptNCCN
                    setFont(Me, ModifyText, "")
                    txtIptNCCN = CType(ModifyText, TextBox)
                    ModifyText = txtIptNBen
                    setFont(Me, ModifyText, "")
                    txtIptNBen = CType(ModifyText, TextBox)
                    ModifyText = txtPDesc1
                    setFont(Me, ModifyText, "")
                    txtPDesc1 = CType(ModifyText, TextBox)
                    ModifyText = txtPDesc2
                    setFont(Me, ModifyText, "")
                    txtPDesc2 = CType(ModifyText, TextBox)
                    ModifyText = txtPDesc3
                    setFont(Me, ModifyText, "")
                    txtPDesc3 = CType(ModifyText, TextBox)
                    ' Each label passes its own Text as the caption. The words stay the same but
                    ' are assigned again after the font is replaced.
                    ModifyText = lblICD10_
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblICD10_ = CType(ModifyText, Label)
                    ModifyText = lblICD10
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblICD10 = CType(ModifyText, Label)
                    ModifyText = lblP_ICD10
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblP_ICD10 = CType(ModifyText, Label)
                    ModifyText = lblP_Coding
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblP_Coding = CType(ModifyText, Label)
                    ModifyText = lblpRMNo
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblpRMNo = CType(ModifyText, Label)
                    ModifyText = lblPatientName
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblPatientName = CType(ModifyText, Label)
                    ModifyText = lblpCardNo
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblpCardNo = CType(ModifyText, Label)
                    ModifyText = lblDateRegistered
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblDateRegistered = CType(ModifyText, Label)
                    ModifyText = lblDOB
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblDOB = CType(ModifyText, Label)
                    ModifyText = lblGender
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblGender = CType(ModifyText, Label)
                    ModifyText = lblPHP
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblPHP = CType(ModifyText, Label)
                    ModifyText = lblAdmitted
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblAdmitted = CType(ModifyText, Label)
                    ModifyText = lblWarded
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblWarded = CType(ModifyText, Label)
                    ModifyText = lblFile
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblFile = CType(ModifyText, Label)
                    ModifyText = lblpDischargeDiag
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblpDischargeDiag = CType(ModifyText, Label)
                    ModifyText = txtDischDiag
                    setFont(Me, ModifyText, "")
                    txtDischDiag = CType(ModifyText, TextBox)
                    ModifyText = txtAftercare
                    setFont(Me, ModifyText, "")
                    txtAftercare = CType(ModifyText, TextBox)

                    ' lblDictatedBy below gets lblManName's caption, which is read after
                    ' lblManName has been restyled. It does not get its own Text.
                    ModifyText = lblManName
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblManName = CType(ModifyText, Label)
                    ModifyText = lblDictatedBy
                    setFont(Me, ModifyText, lblManName.Text)
                    lblDictatedBy = CType(ModifyText, Label)

                    ' Check boxes are handled like labels, with their own Text passed back as the
                    ' caption.
                    ModifyText = chkMedLeaveCert
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkMedLeaveCert = CType(ModifyText, CheckBox)
                    ModifyText = chkOpenAppointment
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkOpenAppointment = CType(ModifyText, CheckBox)
                    ModifyText = chkManagConsultation
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkManagConsultation = CType(ModifyText, CheckBox)
                    ModifyText = chkReturnEmergency
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkReturnEmergency = CType(ModifyText, CheckBox)
                    ModifyText = chkCommunityHealth
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkCommunityHealth = CType(ModifyText, CheckBox)
                    ModifyText = chkMedicalOPD
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkMedicalOPD = CType(ModifyText, CheckBox)
                    ModifyText = chkSurgicalOPD
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkSurgicalOPD = CType(ModifyText, CheckBox)
                    ModifyText = chkNotForReadmission
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkNotForReadmission = CType(ModifyText, CheckBox)
                    ModifyText = chkRefferedTo
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkRefferedTo = CType(ModifyText, CheckBox)
                    ModifyText = chkOthers
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkOthers = CType(ModifyText, CheckBox)

                    ' Masked text boxes take an empty caption, so only their font changes and
                    ' their masked contents are left as entered.
                    ModifyText = txtEFollowupDateMonth
                    setFont(Me, ModifyText, "")
                    txtEFollowupDateMonth = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtEFollowupDateDay
                    setFont(Me, ModifyText, "")
                    txtEFollowupDateDay = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtEFollowupDateYear
                    setFont(Me, ModifyText, "")
                    txtEFollowupDateYear = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtEFollowupwDay
                    setFont(Me, ModifyText, "")
                    txtEFollowupwDay = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtEFollowupAt
                    setFont(Me, ModifyText, "")
                    txtEFollowupAt = CType(ModifyText, MaskedTextBox)
                    ModifyText = lblEfoMM
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblEfoMM = CType(ModifyText, Label)
                    ModifyText = lblEfoDD
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblEfoDD = CType(ModifyText, Label)
                    ModifyText = lblEfoYY
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblEfoYY = CType(ModifyText, Label)
                    ModifyText = lblfoWD
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblfoWD = CType(ModifyText, Label)
                    ModifyText = lblAT
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblAT = CType(ModifyText, Label)

                    ' These masked text boxes are cast back to MaskedTextBox, not TextBox. The
                    ' cast type in each group has to match the field's own type.
                    ModifyText = txtDOBDay
                    setFont(Me, ModifyText, "")
                    txtDOBDay = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtDOBMonth
                    setFont(Me, ModifyText, "")
                    txtDOBMonth = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtDOBYear
                    setFont(Me, ModifyText, "")
                    txtDOBYear = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtWMonth
                    setFont(Me, ModifyText, "")
                    txtWMonth = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtWDay
                    setFont(Me, ModifyText, "")
                    txtWDay = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtWYear
                    setFont(Me, ModifyText, "")
                    txtWYear = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtWWeek
                    setFont(Me, ModifyText, "")
                    txtWWeek = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtEAppointmentRetMonth
                    setFont(Me, ModifyText, "")
                    txtEAppointmentRetMonth = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtEAppoiRetday
                    setFont(Me, ModifyText, "")
                    txtEAppoiRetday = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtEAppointmentRetYear
                    setFont(Me, ModifyText, "")
                    txtEAppointmentRetYear = CType(ModifyText, MaskedTextBox)

                    ModifyText = lblpDay
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblpDay = CType(ModifyText, Label)
                    ModifyText = lblpMonth
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblpMonth = CType(ModifyText, Label)
                    ModifyText = lblpYear
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblpYear = CType(ModifyText, Label)
                    ModifyText = lblWHM
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblWHM = CType(ModifyText, Label)
                    ModifyText = lblWHD
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblWHD = CType(ModifyText, Label)
                    ModifyText = lblWHY
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblWHY = CType(ModifyText, Label)
                    ModifyText = lblpDWW
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblpDWW = CType(ModifyText, Label)
                    ModifyText = lblCommunityHealth
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblCommunityHealth = CType(ModifyText, Label)
                    ModifyText = lblAppointmentRet
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblAppointmentRet = CType(ModifyText, Label)
                    ModifyText = lblDateOfAppointment
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblDateOfAppointment = CType(ModifyText, Label)

                ' Section "2" restyles a smaller, separate set of fields. No field in this branch
                ' also appears under "3", so each call restyles only one of the two sets.
                Case "2"

                    ModifyText = txtPDesc4
                    setFont(Me, ModifyText, "")
                    txtPDesc4 = CType(ModifyText, TextBox)
                    ModifyText = txtHomeMedicines
                    setFont(Me, ModifyText, "")
                    txtHomeMedicines = CType(ModifyText, TextBox)
                    ModifyText = txtInHosManName
                    setFont(Me, ModifyText, "")
                    txtInHosManName = CType(ModifyText, TextBox)
                    ModifyText = txtInHosManAdd
                    setFont(Me, ModifyText, "")
                    txtInHosManAdd = CType(ModifyText, TextBox)
                    ModifyText = txtInHosManTel
                    setFont(Me, ModifyText, "")
                    txtInHosManTel = CType(ModifyText, TextBox)
                    ModifyText = lblHomeMed
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblHomeMed = CType(ModifyText, Label)
                    ModifyText = lblHf
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblHf = CType(ModifyText, Label)
                    ModifyText = lblMMCBig
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblMMCBig = CType(ModifyText, Label)
                    ModifyText = lblNMMCBig
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblNMMCBig = CType(ModifyText, Label)
                    ModifyText = lblMD
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblMD = CType(ModifyText, Label)
                    ModifyText = chkTBA
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkTBA = CType(ModifyText, CheckBox)
                    ModifyText = chkInHospital
                    setFont(Me, ModifyText, ModifyText.Text)
                    chkInHospital = CType(ModifyText, CheckBox)
                    ' txtOtherSpecify and txtTrainName are masked text boxes like the date fields,
                    ' so they too take an empty caption and are cast back to MaskedTextBox.
                    ModifyText = txtOtherSpecify
                    setFont(Me, ModifyText, "")
                    txtOtherSpecify = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtTrainName
                    setFont(Me, ModifyText, "")
                    txtTrainName = CType(ModifyText, MaskedTextBox)
                    ModifyText = lblRefferedTo
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblRefferedTo = CType(ModifyText, Label)
                    ModifyText = lblOthers
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblOthers = CType(ModifyText, Label)
                    ModifyText = txtHMonth
                    setFont(Me, ModifyText, "")
                    txtHMonth = CType(ModifyText, MaskedTextBox)
                    ModifyText = txtHDay
                    setFont(Me, ModifyText, "")
                    txtHDay = CType(ModifyText, MaskedTextBox)
                    ModifyText = lblDischarged
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblDischarged = CType(ModifyText, Label)
                    ModifyText = lblM_P_Date
                    setFont(Me, ModifyText, ModifyText.Text)
                    lblM_P_Date = CType(ModifyText, Label)

            End Select
            ' Reached only when the restyling finished without an exception. The four panels are
            ' hidden whichever section was chosen, including a code that matched neither case.
            pnlPrenatal.Visible = False
            pnlOB.Visible = False
            pnlFPCXP.Visible = False
            pnlFPCounseling.Visible = False
            blnIsExpandFP = False
            ' The excerpt form is closed before the signature is loaded and the audit entry is
            ' written. The Catch also calls Close, so a failure earlier in the Try still reaches a
            ' Close call.
            frmOmniscanDocExcerpt.Close()
            ' Receives the empty sign code, the program folder taken from G_AppPath, and sign
            ' number 0. All three are set at the top of the method and not changed in between.
            LoadSignature(sSignCode, sSignPath, lSignNo)
            ' The audit entry is written last, so it records only expansions that got through
            ' every earlier step. The form's Name is passed with a fixed message and 0.
            InsertAudit(Me.Name, " has expand the page.", 0)
        Catch ex As Exception
            ' On failure the panels and blnIsExpandFP keep their previous values and no audit
            ' entry is written. Only the excerpt form is closed before the error is reported.
            frmOmniscanDocExcerpt.Close()
            ' Only ex.Message goes to CreateErrorEMailMessage, along with this form. The exception
            ' is not thrown again, so callers of expandTab see a normal return either way.
            CreateErrorEMailMessage(Me, "", ex.Message, True, "")
        End Try

    End Sub

#End Region

    ' Restyles a field of the expanded section in the form's font, bold; a caption passed in is
    ' set again so that the field sizes to it.
    Private Sub setFont(ByVal frm As Form, ByVal ctl As Control, ByVal caption As String)
        ' New Font(prototype, style) keeps the form's font family and size but replaces the whole
        ' style with Bold. For example, a regular 9 pt form font gives 9 pt bold, and any italic
        ' or underline on the form font is dropped. Each call creates a new Font object.
        ctl.Font = New Font(frm.Font, FontStyle.Bold)
        ' An empty caption leaves Text alone, which is how text boxes keep their contents. A
        ' non-empty caption is assigned even when it equals the current Text.
        If caption <> "" Then ctl.Text = caption
    End Sub
End Class
