' Loads a colour scheme and per-form size and position settings from SQL Server stored procedures
' into module-level fields, then applies them to Windows Forms controls, gradient fills and form
' bounds. LoadColors must run, with ColorScheme set, before FormatForm, PaintFooterGradient or
' PaintGridGradient, which only read the stored colours. LoadFormSizes likewise fills the size
' strings that SetFormSize later splits and applies. Both loaders share the SqlConn connection,
' opening it when it is closed and closing it afterwards. Several helper functions turn user text
' into parameter values, returning DBNull for blank or invalid input, and two routines show or
' fade the shared message box form.
Imports Platinum
Namespace Global.A
''' <summary>
''' Module members are shared, so the colour and size fields hold one scheme and one set of form
''' sizes for the whole application at a time.
''' </summary>
Module clsControlsFormat
    ''' <summary>
    ''' LoadColors sends this as the only parameter of the colour query, so it must be assigned
    ''' before that call. Nothing in this module sets it.
    ''' </summary>
    Public ColorScheme As String
    Private formSize0 As String = ""
    ''' <summary>
    ''' formSize1 to formSize8 each hold one form's saved height, width, left and top as a single
    ''' separated string. LoadFormSizes writes them and SetFormSize splits them. They stay empty
    ''' until a matching row has been loaded.
    ''' </summary>
    Private formSize1 As String = ""
    Private formSize2 As String = ""
    Private formSize3 As String = ""
    Private formSize4 As String = ""
    Private formSize5 As String = ""
    Private formSize6 As String = ""
    Private formSize7 As String = ""
    Private formSize8 As String = ""

    ''' <summary>
    ''' These colours are set only by LoadColors. Until it succeeds they keep the default Color
    ''' value, and that value is what FormatForm and the paint routines then apply.
    ''' </summary>
    Private clrBackground As Color 'Background by alert Dark
    Private clrHeaderLabel As Color 'Header label alert Dark
    Private clrAlertText As Color 'Text alert dark
    Private clrTextBack As Color 'textbox/combobox/listbox backcolor
    Private clrTextFore As Color 'textbox/combobox/listbox font color
    Private clrCheckedBack As Color 'checked items backcolor
    Private clrCheckedFore As Color 'checked items font color
    Private clrHeaderBarBack As Color 'header bar backcolor
    Private clrHeaderBarFore As Color 'header bar fore color
    Private clrFooterFront As Color 'footer item front color
    Private clrFooterBack As Color 'footer item back color
    Private clrFooterFore As Color 'footer item font color
    Private clrGridBack1 As Color 'tree/grid item back color
    Private clrGridBack2 As Color 'tree/grid item back color
    Private clrGridFore As Color 'tree/grid item fore color

    ''' <summary>
    ''' Joins the primary screen's bounds width, a string-table separator and the height. For
    ''' example, 1920 and 1080 come out on either side of the separator. The text is returned as
    ''' Object.
    ''' </summary>
    Public Function GetScreenResolution() As Object
        Dim screenHeight As Integer = My.Computer.Screen.Bounds.Height
        Dim screenWidth As Integer = My.Computer.Screen.Bounds.Width
        Return CStr(screenWidth) + StringTable.GetString(286179) + CStr(screenHeight)
    End Function

    ''' <summary>
    ''' Only the mode that matches the string-table value fades the form in and out. Any other mode
    ''' shows nothing, but the default frmMBox instance is still closed at the end.
    ''' </summary>
    Sub FadeMessageBox(ByVal mode As String)
        Dim fadeOut, fadeIn, i As Integer
        Dim selected = mode
        Select Case selected
            Case StringTable.GetString(41343)
                Dim mbox As Platinum.frmMBox = My.Forms.frmMBox
                My.Forms.frmMBox.Opacity = 0
                My.Forms.frmMBox.Show()
                ' Fifty steps of fadeIn/50 raise the opacity from 0.02 to 1.0, each with a refresh
                ' and a 10 ms sleep. The fade-in therefore blocks the calling thread for at least
                ' half a second.
                For fadeIn = 1 To 50
                    My.Forms.frmMBox.Opacity = fadeIn / 50
                    My.Forms.frmMBox.Refresh()
                    System.Threading.Thread.Sleep(10)
                Next
                fadeOut = 100
                ' The opacity is set before fadeOut is lowered by 2, so the values run 100/50,
                ' 98/50 and on down to 2/50 = 0.04 on the fiftieth pass. This loop also sleeps 10
                ' ms per step.
                For i = 1 To 50
                    My.Forms.frmMBox.Opacity = fadeOut / 50
                    My.Forms.frmMBox.Refresh()
                    System.Threading.Thread.Sleep(10)
                    fadeOut = fadeOut - 2
                Next
                mbox = Nothing
        End Select
        My.Forms.frmMBox.Close()
    End Sub
    ''' <summary>
    ''' The label and caption are set on the default frmMBox instance before ShowDialog. ShowDialog
    ''' blocks until the user closes the dialog, so BringToFront runs only after it has closed.
    ''' </summary>
    Sub ShowAlert(ByVal message As String, ByVal caption As String)
        My.Forms.frmMBox.Label1.Text = message
        My.Forms.frmMBox.Text = caption
        Dim result As DialogResult = My.Forms.frmMBox.ShowDialog()
        My.Forms.frmMBox.BringToFront()
    End Sub

    ''' <summary>
    ''' Runs the colour stored procedure with ColorScheme and reads only the first row, where
    ''' columns 2 to 16 hold the colour texts. A NULL column leaves its text empty. Each text is
    ''' then turned into a Color and stored in the module fields. Any exception is reported through
    ''' CreateErrorEMailMessage, and fields not yet reached keep their previous values.
    ''' </summary>
    Sub LoadColors()
        Dim sHeaderBarFore, sGridFore As String
        Dim sBackground As String = ""
        Dim sFooterFront, sGrid1, sFooterBack, sGrid2, sHeaderBarBack, sCheckedFore, sFooterFore As String
        Dim sHeaderLabel As String = ""
        Dim sAlertText As String = ""
        Dim sCheckedBack As String
        Dim sTextBack As String = ""
        Dim sTextFore As String = ""
        sCheckedBack = ""
        sCheckedFore = ""
        sHeaderBarBack = ""
        sHeaderBarFore = ""
        sFooterFront = ""
        sFooterBack = ""
        sFooterFore = ""
        sGrid1 = ""
        sGrid2 = ""
        sGridFore = ""

        Dim procName As String = StringTable.GetString(286182)
        Try
            Dim cmd As New SqlClient.SqlCommand(procName, SqlConn)
            Dim param As SqlClient.SqlParameter = cmd.Parameters.AddWithValue(StringTable.GetString(286209), ColorScheme)
            cmd.CommandType = CommandType.StoredProcedure
            ' SqlConn is opened only when it is closed, so an already open connection is reused.
            ' It is still closed after the Try block, whether or not this method opened it.
            If SqlConn.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            Dim reader As SqlClient.SqlDataReader = cmd.ExecuteReader
            ' If the procedure returns no row, every text stays empty and is later passed to
            ' Color.FromName.
            If reader.Read Then
                'background by alert
                If Not reader.IsDBNull(2) Then
                    sBackground = reader.GetString(2)
                End If
                'header label alert
                If Not reader.IsDBNull(3) Then
                    sHeaderLabel = reader.GetString(3)
                End If
                'textbox/combobox/listbox backcolor
                If Not reader.IsDBNull(4) Then
                    sTextBack = reader.GetString(4)
                End If
                'textbox/combobox/listbox font color
                If Not reader.IsDBNull(5) Then
                    sTextFore = reader.GetString(5)
                End If
                'checked items backcolor
                If Not reader.IsDBNull(6) Then
                    sCheckedBack = reader.GetString(6)
                End If
                'checked items font color
                If Not reader.IsDBNull(7) Then
                    sCheckedFore = reader.GetString(7)
                End If
                'header bar backcolor
                If Not reader.IsDBNull(8) Then
                    sHeaderBarBack = reader.GetString(8)
                End If
                'header bar fore color
                If Not reader.IsDBNull(9) Then
                    sHeaderBarFore = reader.GetString(9)
                End If
                'footer item front color
                If Not reader.IsDBNull(10) Then
                    sFooterFront = reader.GetString(10)
                End If
                'footer item back color
                If Not reader.IsDBNull(11) Then
                    sFooterBack = reader.GetString(11)
                End If
                'footer item font color
                If Not reader.IsDBNull(12) Then
                    sFooterFore = reader.GetString(12)
                End If

                'text alert
                If Not reader.IsDBNull(13) Then
                    sAlertText = reader.GetString(13)
                End If

                'tree/grid item back color
                If Not reader.IsDBNull(14) Then
                    sGrid2 = reader.GetString(14)
                End If

                'tree/grid item back color
                If Not reader.IsDBNull(15) Then
                    sGrid1 = reader.GetString(15)
                End If

                'tree/grid item fore color
                If Not reader.IsDBNull(16) Then
                    sGridFore = reader.GetString(16)
                End If


            End If
            reader.Close()
            cmd.Dispose()

            'set alert colors
            If Left(sBackground, 6) = StringTable.GetString(196319) Then
                clrBackground = GetCustomColor(sBackground)
            Else
                clrBackground = Color.FromName(sBackground)
            End If
            If Left(sHeaderLabel, 6) = StringTable.GetString(196319) Then
                clrHeaderLabel = GetCustomColor(sHeaderLabel)
            Else
                clrHeaderLabel = Color.FromName(sHeaderLabel)
            End If
            If Left(sTextBack, 6) = StringTable.GetString(196319) Then
                clrTextBack = GetCustomColor(sTextBack)
            Else
                clrTextBack = Color.FromName(sTextBack)
            End If
            If Left(sTextFore, 6) = StringTable.GetString(196319) Then
                clrTextFore = GetCustomColor(sTextFore)
            Else
                clrTextFore = Color.FromName(sTextFore)
            End If
            If Left(sCheckedBack, 6) = StringTable.GetString(196319) Then
                clrCheckedBack = GetCustomColor(sCheckedBack)
            Else
                clrCheckedBack = Color.FromName(sCheckedBack)
            End If
            If Left(sCheckedFore, 6) = StringTable.GetString(196319) Then
                clrCheckedFore = GetCustomColor(sCheckedFore)
            Else
                clrCheckedFore = Color.FromName(sCheckedFore)
            End If
            If Left(sHeaderBarBack, 6) = StringTable.GetString(196319) Then
                clrHeaderBarBack = GetCustomColor(sHeaderBarBack)
            Else
                clrHeaderBarBack = Color.FromName(sHeaderBarBack)
            End If
            If Left(sHeaderBarFore, 6) = StringTable.GetString(196319) Then
                clrHeaderBarFore = GetCustomColor(sHeaderBarFore)
            Else
                clrHeaderBarFore = Color.FromName(sHeaderBarFore)
            End If
            If Left(sFooterFront, 6) = StringTable.GetString(196319) Then
                clrFooterFront = GetCustomColor(sFooterFront)
            Else
                clrFooterFront = Color.FromName(sFooterFront)
            End If
            If Left(sFooterBack, 6) = StringTable.GetString(196319) Then
                clrFooterBack = GetCustomColor(sFooterBack)
            Else
                clrFooterBack = Color.FromName(sFooterBack)
            End If
            If Left(sFooterFore, 6) = StringTable.GetString(196319) Then
                clrFooterFore = GetCustomColor(sFooterFore)
            Else
                clrFooterFore = Color.FromName(sFooterFore)
            End If
            If Left(sAlertText, 6) = StringTable.GetString(196319) Then
                clrAlertText = GetCustomColor(sAlertText)
            Else
                clrAlertText = Color.FromName(sAlertText)
            End If
            If Left(sGrid1, 6) = StringTable.GetString(196319) Then
                clrGridBack1 = GetCustomColor(sGrid1)
            Else
                clrGridBack1 = Color.FromName(sGrid1)
            End If
            If Left(sGrid2, 6) = StringTable.GetString(196319) Then
                clrGridBack2 = GetCustomColor(sGrid2)
            Else
                clrGridBack2 = Color.FromName(sGrid2)
            End If
            If Left(sGridFore, 6) = StringTable.GetString(196319) Then
                clrGridFore = GetCustomColor(sGridFore)
            Else
                clrGridFore = Color.FromName(sGridFore)
            End If

        Catch ex As Exception
            CreateErrorEMailMessage(StringTable.GetString(286222), ex.StackTrace, ex.Message, True, "")
        End Try
        ' This sits outside the Try, so the shared connection is closed after success and after a
        ' reported failure alike.
        SqlConn.Close()

    End Sub
    'global setting for any type of forms: backcolor
    Sub FormatForm(ByRef frm As Form, Optional ByVal container As Control = Nothing)
        ' Any assignment that fails is skipped and the loop carries on, for example when a
        ' late-bound control lacks the property being set.
        On Error Resume Next
        ' ctl is untyped, so BackColor and ForeColor are set through late binding.
        Dim ctl
        ' Only controls placed directly on the form (or on the container given) are restyled. Controls inside panels or group
        ' boxes keep their colours.
        For Each ctl In If(container, frm).Controls
            ' Text boxes and combo boxes take the text back colour as their back colour. Tree
            ' views and group boxes take the footer font colour as their back colour. Labels and
            ' check boxes take the header label colour as their text colour. Any other control
            ' type is left unchanged.
            If TypeOf (ctl) Is TextBox Or TypeOf (ctl) Is ComboBox Then
                ctl.BackColor = clrTextBack
            ElseIf TypeOf (ctl) Is TreeView Or TypeOf (ctl) Is GroupBox Then
                ctl.BackColor = clrFooterFore
            ElseIf TypeOf (ctl) Is Label Then
                ctl.ForeColor = clrHeaderLabel
            ElseIf TypeOf (ctl) Is CheckBox Then
                ctl.ForeColor = clrHeaderLabel

            End If
        Next
        ' The form's own back colour is set even when a container is passed, so the container's
        ' controls and the form are restyled together.
        frm.BackColor = clrBackground
        ' These extra steps depend on the form's Name matching a string-table value. They act on
        ' the default frmMain and frmCalendar instances rather than through frm.
        Select Case frm.Name
            Case StringTable.GetString(140493)
                Dim panelCtl
                For Each panelCtl In My.Forms.frmMain.scMain.Panel2.Controls
                    If TypeOf (panelCtl) Is Label Then
                        panelCtl.ForeColor = clrAlertText
                    ElseIf TypeOf (panelCtl) Is TextBox Then
                        panelCtl.BackColor = clrBackground
                    End If
                Next
                My.Forms.frmMain.scMain.Panel2.BackColor = clrBackground
                My.Forms.frmMain.tlMain.BackColor = clrGridFore
                ' DisableButtons is called only when this button's caption equals the string-table
                ' text, and only after the panel and list have been recoloured.
                If My.Forms.frmMain.bbViewPatients.Caption = StringTable.GetString(155534) Then
                    My.Forms.frmMain.DisableButtons()
                End If
            Case StringTable.GetString(66768)
                My.Forms.frmCalendar.MonthCalendar1.TitleBackColor = clrHeaderBarBack
        End Select
        frm.Refresh()

    End Sub

    ''' <summary>
    ''' Fills a rectangle from (0,0) with the given width and height on g, blending clrFooterFront
    ''' into clrFooterBack. Depending on mode, the blend runs left to right or top to bottom; any
    ''' other mode draws nothing. A zero width or height makes the LinearGradientBrush constructor
    ''' throw. That error is reported by CreateErrorEMailMessage instead of reaching the paint
    ''' handler.
    ''' </summary>
    Sub PaintFooterGradient(ByVal ctl As Control, ByVal width As Integer, ByVal height As Integer, ByRef g As Graphics, ByVal mode As String)
        Try
            Dim rect As New Rectangle(0, 0, width, height)
            Select Case mode
                Case StringTable.GetString(286340)
                    Dim horizontalBrush As New System.Drawing.Drawing2D.LinearGradientBrush(rect, clrFooterFront, clrFooterBack, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
                    g.FillRectangle(horizontalBrush, rect)
                Case StringTable.GetString(286361)
                    Dim verticalBrush As New System.Drawing.Drawing2D.LinearGradientBrush(rect, clrFooterFront, clrFooterBack, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                    g.FillRectangle(verticalBrush, rect)
            End Select

        Catch ex As Exception
            CreateErrorEMailMessage(StringTable.GetString(286378), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Works like PaintFooterGradient, but blends clrGridBack1 into clrGridBack2, both of which are
    ''' set by LoadColors.
    ''' </summary>
    Sub PaintGridGradient(ByVal ctl As Control, ByVal width As Integer, ByVal height As Integer, ByRef g As Graphics, ByVal mode As String)
        Try
            Dim rect As New Rectangle(0, 0, width, height)
            Select Case mode
                Case StringTable.GetString(286340)
                    Dim horizontalBrush As New System.Drawing.Drawing2D.LinearGradientBrush(rect, clrGridBack1, clrGridBack2, System.Drawing.Drawing2D.LinearGradientMode.Horizontal)
                    g.FillRectangle(horizontalBrush, rect)
                Case StringTable.GetString(286361)
                    Dim verticalBrush As New System.Drawing.Drawing2D.LinearGradientBrush(rect, clrGridBack1, clrGridBack2, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                    g.FillRectangle(verticalBrush, rect)
            End Select

        Catch ex As Exception
            CreateErrorEMailMessage(StringTable.GetString(286433), ex.StackTrace, ex.Message, True, "")
        End Try
    End Sub

    ''' <summary>
    ''' Recognises a single custom name, which gives the RGB colour 214, 239, 216 at full alpha. Any
    ''' other name falls out of the Select, and the function returns the default Color value, an
    ''' empty colour.
    ''' </summary>
    Private Function GetCustomColor(ByVal colorName As String) As System.Drawing.Color
        Try
            Dim selected = colorName
            Select Case selected
                Case StringTable.GetString(286496)
                    Return Color.FromArgb(214, 239, 216)
            End Select
        Catch ex As Exception
            CreateErrorEMailMessage(StringTable.GetString(286529), ex.StackTrace, ex.Message, True, "")
        End Try
    End Function

    ''' <summary>
    ''' Picks the stored size string for the form name, splits it on "|" into height, width, left
    ''' and top, and applies them. An unmatched name keeps all four at "0", so height and width are
    ''' set to 0. An empty size string splits into one part, so reading parts(1) throws and the
    ''' empty Catch leaves the form unchanged. Text that CInt or CDbl cannot convert ends the same
    ''' way.
    ''' </summary>
    Sub SetFormSize(ByRef frm As Form, ByVal formName As String)
        Try

            Dim sHeight, sLeft, [sTop], sWidth As String
            sHeight = 0
            sWidth = 0
            sLeft = 0
            [sTop] = 0
            Select Case formName
                Case StringTable.GetString(141442)
                    ' The "|" split and the separator that LoadFormSizes places between columns 3
                    ' to 6 must agree. The parts must come in the order height, width, left, top.
                    Dim parts() As String = formSize1.Split("|")
                    sHeight = parts(0)
                    sWidth = parts(1)
                    sLeft = parts(2)
                    [sTop] = parts(3)
                Case StringTable.GetString(169406)
                    Dim parts() As String = formSize2.Split("|")
                    sHeight = parts(0)
                    sWidth = parts(1)
                    sLeft = parts(2)
                    [sTop] = parts(3)
                Case StringTable.GetString(286586)
                    Dim parts() As String = formSize3.Split("|")
                    sHeight = parts(0)
                    sWidth = parts(1)
                    sLeft = parts(2)
                    [sTop] = parts(3)
                Case StringTable.GetString(169601)
                    Dim parts() As String = formSize4.Split("|")
                    sHeight = parts(0)
                    sWidth = parts(1)
                    sLeft = parts(2)
                    [sTop] = parts(3)
                Case StringTable.GetString(69017)
                    Dim parts() As String = formSize5.Split("|")
                    sHeight = parts(0)
                    sWidth = parts(1)
                    sLeft = parts(2)
                    [sTop] = parts(3)
                Case StringTable.GetString(196033)
                    Dim parts() As String = formSize6.Split("|")
                    sHeight = parts(0)
                    sWidth = parts(1)
                    sLeft = parts(2)
                    [sTop] = parts(3)
                Case StringTable.GetString(104729)
                    Dim parts() As String = formSize7.Split("|")
                    sHeight = parts(0)
                    sWidth = parts(1)
                    sLeft = parts(2)
                    [sTop] = parts(3)
                Case StringTable.GetString(120639)
                    Dim parts() As String = formSize8.Split("|")
                    sHeight = parts(0)
                    sWidth = parts(1)
                    sLeft = parts(2)
                    [sTop] = parts(3)
            End Select
            frm.Height = CInt(sHeight)
            frm.Width = CInt(sWidth)
            ' A left or top of 0 means keep the current position, so a saved 0 never moves the
            ' form to that screen edge.
            If CDbl(sLeft) <> 0 Then
                frm.Left = CInt(sLeft)
            End If


            If CDbl([sTop]) <> 0 Then
                frm.Top = CInt([sTop])

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs the size stored procedure and, for each row whose column 2 names one of the eight known
    ''' forms, stores columns 3 to 6 in that form's formSize field, joined by the string-table
    ''' separator. Rows with other names are ignored. A later row for the same form overwrites an
    ''' earlier one. Forms with no row keep whatever value their field already had.
    ''' </summary>
    Sub LoadFormSizes()
        Dim found As Boolean
        Dim reader As SqlClient.SqlDataReader
        Dim resolution As String = GetScreenResolution()
        Dim procName As String = StringTable.GetString(286597)
        found = False
        resolution = StringTable.GetString(286634)
        Try
            Dim cmd As New SqlClient.SqlCommand(procName, SqlConn)
            Dim param As SqlClient.SqlParameter = cmd.Parameters.AddWithValue(StringTable.GetString(286651), resolution)
            cmd.CommandType = CommandType.StoredProcedure
            If SqlConn.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If
            reader = cmd.ExecuteReader
            Do While reader.Read
                found = True
                Dim formKey = reader.GetString(2)
                Select Case formKey
                    Case StringTable.GetString(141442)
                        formSize1 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                    Case StringTable.GetString(169406)
                        formSize2 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                    Case StringTable.GetString(286586)
                        formSize3 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                    Case StringTable.GetString(169601)
                        formSize4 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                    Case StringTable.GetString(69017)
                        formSize5 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                    Case StringTable.GetString(196033)
                        formSize6 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                    Case StringTable.GetString(104729)
                        formSize7 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                    Case StringTable.GetString(120639)
                        formSize8 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)

                End Select
            Loop
            ' When the first call returns no rows, the reader is closed and the parameter list
            ' cleared. The same command object can then run once more with a freshly added
            ' parameter, and the second pass fills the fields the same way.
            If Not found Then
                reader.Close()
                cmd.Parameters.Clear()
                cmd.Dispose()
                resolution = StringTable.GetString(286634)
                Dim defaultParam As SqlClient.SqlParameter = cmd.Parameters.AddWithValue(StringTable.GetString(286651), resolution)
                cmd.CommandType = CommandType.StoredProcedure
                If SqlConn.State = ConnectionState.Closed Then
                    cmd.Connection.Open()
                End If
                reader = cmd.ExecuteReader
                Do While reader.Read
                    Dim formKey = reader.GetString(2)
                    Select Case formKey
                        Case StringTable.GetString(141442)
                            formSize1 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                        Case StringTable.GetString(169406)
                            formSize2 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                        Case StringTable.GetString(286586)
                            formSize3 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                        Case StringTable.GetString(169601)
                            formSize4 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                        Case StringTable.GetString(69017)
                            formSize5 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                        Case StringTable.GetString(196033)
                            formSize6 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                        Case StringTable.GetString(104729)
                            formSize7 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)
                        Case StringTable.GetString(120639)
                            formSize8 = reader.GetValue(3) & StringTable.GetString(2580) & reader.GetValue(4) & StringTable.GetString(2580) & reader.GetValue(5) & StringTable.GetString(2580) & reader.GetValue(6)

                    End Select
                Loop
            End If
            ' The connection is closed on success as well as in the Catch, so callers cannot rely
            ' on SqlConn staying open after this call.
            reader.Close()
            cmd.Dispose()
            SqlConn.Close()
        Catch ex As Exception
            SqlConn.Close()
            CreateErrorEMailMessage(StringTable.GetString(286688), ex.StackTrace, ex.Message, True, "")
        End Try


    End Sub

    ''' <summary>
    ''' Trims the input and returns DBNull when nothing is left, so "  ab " gives "ab" and "   "
    ''' gives DBNull. The Microsoft.VisualBasic Trim turns Nothing into an empty string, so Nothing
    ''' also gives DBNull.
    ''' </summary>
    Public Function NullIfEmpty(ByVal value As String) As Object
        Return IIf(Trim(value) = "", DBNull.Value, Trim(value))
    End Function

    ''' <summary>
    ''' Removes every occurrence of the string-table substring before the blank test. Text made only
    ''' of that substring and spaces therefore gives DBNull. value must not be Nothing, because
    ''' Replace is called on it directly.
    ''' </summary>
    Public Function NullIfEmptyStripped(ByVal value As String) As Object
        Dim result As Object
        result = IIf(Trim(value) = "", DBNull.Value, Trim(value))
        value = value.Replace(StringTable.GetString(68543), "")
        result = IIf(Trim(value) = "", DBNull.Value, Trim(value))
        Return result
    End Function

    ''' <summary>
    ''' Replaces three string-table substrings, in this order, with a fourth string before the text
    ''' is encrypted. value must not be Nothing, because Replace is called on it directly.
    ''' </summary>
    Public Function EncryptOrNull(ByVal value As String) As Object
        Dim result As Object
        value = value.Replace(StringTable.GetString(2580), StringTable.GetString(430))
        result = IIf(Trim(value) = "", DBNull.Value, Trim(value))
        value = value.Replace(StringTable.GetString(286741), StringTable.GetString(430))
        result = IIf(Trim(value) = "", DBNull.Value, Trim(value))
        value = value.Replace(StringTable.GetString(286744), StringTable.GetString(430))
        result = IIf(Trim(value) = "", DBNull.Value, Trim(value))
        ' Only this test decides the result. Empty text gives DBNull, and anything else is trimmed
        ' and encrypted with the shared gEncryptionKey.
        If value = "" Then
            result = DBNull.Value
        Else
            result = Platinum.clsSecurity.EncryptString(Trim(value), gEncryptionKey)
        End If
        Return result
    End Function

    ''' <summary>
    ''' IsDate and CDate both follow the current culture, so the same text can parse differently
    ''' under other regional settings. Text that cannot be parsed, or empty text, gives DBNull.
    ''' </summary>
    Public Function DateOrNull(ByVal value As String) As Object
        If IsDate(value) Then
            Return CDate(value)
        Else
            Return DBNull.Value
        End If
    End Function

    ''' <summary>
    ''' Under a culture with "." as the decimal point, "12.50" gives the Decimal 12.50, while "abc"
    ''' or "" gives DBNull. IsNumeric and CDec both follow the current culture's number format.
    ''' </summary>
    Public Function DecimalOrNull(ByVal value As String) As Object
        If IsNumeric(value) Then
            Return CDec(value)
        Else
            Return DBNull.Value
        End If
    End Function

    ''' <summary>
    ''' Returns Object because the result is either a String or DBNull.Value.
    ''' </summary>
    Public Function FormatPhone(ByVal value As String) As Object
        If IsNumeric(value) AndAlso value.Length >= 10 Then
            ' Numeric input is split into groups of 3, 3 and 4 characters joined by the separator,
            ' so "5551234567" gives "555", "123" and "4567". Characters after the tenth are
            ' dropped. Shorter input gives DBNull, as text that is not a number does.
            Return value.Substring(0, 3) + StringTable.GetString(857) + value.Substring(3, 3) + StringTable.GetString(857) + value.Substring(6, 4)
        Else
            Return DBNull.Value
        End If
    End Function

    ''' <summary>
    ''' Keeps, in order, only the characters that appear in the string-table list of allowed
    ''' characters. The result is accepted only when exactly ten remain; any other count, including
    ''' zero, gives DBNull. Blank input gives DBNull before any scanning.
    ''' </summary>
    Public Function PhoneDigitsOrNull(ByVal value As String) As Object
        Dim digits As String = ""
        Dim result As Object = ""
        Dim allowed As String
        Dim ch As String
        Dim i As Integer
        If Trim(value) = "" Then
            result = DBNull.Value
        Else
            allowed = StringTable.GetString(286747)
            For i = 1 To Len(value)
                ch = Mid(value, i, 1)
                ' InStr returns a 1-based position, so any non-zero result counts as a match.
                If InStr(allowed, ch) Then
                    digits = digits & ch
                End If
            Next
            result = digits

            If Len(result) <> 10 Then
                result = DBNull.Value
            Else
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Blank text gives DBNull. Otherwise the untrimmed text is cut to maxLength characters, so
    ''' "abcdef" with 4 gives "abcd" and "ab" with 4 gives "ab". Leading and trailing spaces are
    ''' kept and count toward the length.
    ''' </summary>
    Public Function TruncateOrNull(ByVal text As String, ByVal maxLength As Integer) As Object
        If Trim(text) = "" Then
            Return DBNull.Value
        Else
            Return text.Substring(0, IIf(Len(text) > maxLength, maxLength, Len(text)))
        End If
    End Function

    ''' <summary>
    ''' Rejects blank text first and then any text IsDate cannot parse. Otherwise the result is the
    ''' same as DateOrNull's.
    ''' </summary>
    Public Function ParseDateOrNull(ByVal text As String) As Object
        If Trim(text) = "" Then
            Return DBNull.Value
        ElseIf Not (IsDate(text)) Then
            Return DBNull.Value
        Else
            Return CDate(text)

        End If
    End Function


    ''' <summary>
    ''' Translates a field name into another name through a fixed table of string-table pairs, and
    ''' some names map to themselves. A name not in the table returns an empty string rather than
    ''' the input, so callers must read "" as no mapping.
    ''' </summary>
    Public Function MapFieldName(ByVal fieldName As String) As String
        Dim result As String = ""
        Dim selected As String = fieldName
        Select Case selected
            Case StringTable.GetString(52098)
                result = StringTable.GetString(136667)
            Case StringTable.GetString(52119)
                result = StringTable.GetString(136650)
            Case StringTable.GetString(98948)
                result = StringTable.GetString(51647)
            Case StringTable.GetString(8665)
                result = StringTable.GetString(8665)
            Case StringTable.GetString(98977)
                result = StringTable.GetString(143838)
            Case StringTable.GetString(51510)
                result = StringTable.GetString(51510)
            Case StringTable.GetString(99000)
                result = StringTable.GetString(99000)
            Case StringTable.GetString(51408)
                result = StringTable.GetString(51408)
            Case StringTable.GetString(99011)
                result = StringTable.GetString(143857)
            Case StringTable.GetString(99032)
                result = StringTable.GetString(143876)
            Case StringTable.GetString(99053)
                result = StringTable.GetString(143895)
            Case StringTable.GetString(99074)
                result = StringTable.GetString(143914)
            Case StringTable.GetString(99091)
                result = StringTable.GetString(143941)
            Case StringTable.GetString(99114)
                result = StringTable.GetString(99114)
            Case StringTable.GetString(8882)
                result = StringTable.GetString(8882)
            Case StringTable.GetString(286768)
                result = StringTable.GetString(128571)
            Case StringTable.GetString(99121)
                result = StringTable.GetString(8803)
            Case StringTable.GetString(99150)
                result = StringTable.GetString(8906)
            Case StringTable.GetString(8893)
                result = StringTable.GetString(8893)
            Case StringTable.GetString(21764)
                result = StringTable.GetString(21764)
            Case StringTable.GetString(99177)
                result = StringTable.GetString(144002)
            Case StringTable.GetString(99202)
                result = StringTable.GetString(21777)
            Case StringTable.GetString(99217)
                result = StringTable.GetString(144025)
        End Select
        Return result
    End Function
End Module
End Namespace
