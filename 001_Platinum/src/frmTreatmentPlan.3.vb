Imports Platinum.cfbd43079190f1b9b012c97af55cc23a9.c340e492c34b880e1f497af6b8825d291
Imports c9655463c49ab9f112456787c2d9028c4

Partial Public Class frmTreatmentPlan
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' This box edits column 3, the next one column 5 and the one after column 4.
    ''' </summary>
    Friend WithEvents ca4dd3df77b8058435a57af72f5f00f45 As System.Windows.Forms.ComboBox
    Friend WithEvents c4db4dc8b1460e274b329ec768687a9ac As System.Windows.Forms.ComboBox
    Friend WithEvents cb732044657de607c3bb52987003b8c32 As System.Windows.Forms.ComboBox
    Friend WithEvents c28d67445e99857a39a00db70fcddd04e As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cdea2fb8e46ef09e013442e387d123fb6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents c4bba8e36255edacbd4fe48b8bb06c5e5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents c93194a37c07af314980b9ddf1eca77da As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents c28bcce5c3e6f48e96ed4cf0eeeb0391e As DevExpress.XtraBars.BarEditItem
    Friend WithEvents c6a41ecf0708939d96952b7642915bb67 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents ca06a1cc025009dc83fa7dda70f8ca025 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ca50e10ad85ca99d73ebffa287cb66ed1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c3678eafa5481586079f6d5d12ea3c080 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c16cba91151d7bf4a863741f6e494f67b As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c8120d107b81c0e56089738ffc0ab1c76 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c64dc4c7585a38b152a1842e186e538df As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c7f868c8340b5f9f23510cd33fba0a810 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c0e2da7c9e9649594be842b07bc2faca1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents c91f912bfe2f392ccb49ba1ca7be27dc1 As System.Windows.Forms.Button
    Friend WithEvents c7d8cce9ddba81ff088c90a635fa4f585 As DevExpress.XtraBars.BarButtonItem

#Region "Functions"

    Private Sub ccb2418e809b4364e6b1b276b37ae66bd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sText As String = ""


        c6a41ecf0708939d96952b7642915bb67.Items.Clear()
        Dim nID As Integer = 0
        sText = NumberedStrings.GetString(162686)
        Dim nIndex As Integer = c6a41ecf0708939d96952b7642915bb67.Items.Add(New Combo_Item(nID, sText))
        c28bcce5c3e6f48e96ed4cf0eeeb0391e.EditValue = NumberedStrings.GetString(162686)


        ' These lines need at least seven grid columns, or they throw.
        Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable
        Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(6).SortMode = DataGridViewColumnSortMode.NotSortable

        ' The grid setup and the single empty row come after the placeholder item so the dropdown
        ' is never empty.
        c03e6ba96f020d149eb36f56c867685b6()

        Me.c3180ca08d6d2c8e3e2124022446f4baf.Rows.Add()
        ' The modified flag is cleared last, so nothing done during loading counts as an unsaved
        ' change.
        c361911c491ac11e4e043b815e68f9a4e = False
    End Sub

    Public Sub GetPatientTreatmentPlans()
        ' The caption is converted to Integer implicitly before the Try block, so a non-numeric
        ' caption throws to the caller.
        Dim nPatientID As Integer = cd043e0c2c88c3a13f40a8d97783121e2.Caption
        ' The patient ID is an Integer, so only its digits and sign are appended to the query
        ' text.
        Dim sSQL As String = NumberedStrings.GetString(219426) & nPatientID

        c6a41ecf0708939d96952b7642915bb67.Items.Clear()
        ' The placeholder is added first with ID -1, so it stays the first item even when the
        ' query fails. The Load handler adds the same text with ID 0, so a check for the
        ' placeholder by ID must accept both.
        c6a41ecf0708939d96952b7642915bb67.Items.Add(New Combo_Item(-1, NumberedStrings.GetString(162686)))

        Dim lcmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(sSQL, c1a5f6184e573d28d1024ab8c9e47e98c.SharedConnection)

        Try
            lcmd.CommandType = CommandType.Text

            ' The connection is opened only when it is Closed, and any other state is left as it
            ' is.
            If c1a5f6184e573d28d1024ab8c9e47e98c.SharedConnection.State = ConnectionState.Closed Then lcmd.Connection.Open()
            Dim lread As SqlClient.SqlDataReader
            lread = lcmd.ExecuteReader
            With c6a41ecf0708939d96952b7642915bb67
                Dim nID As Long
                Dim sName As String
                While lread.Read = True
                    ' Rows whose first column is NULL are skipped.
                    If Not lread.IsDBNull(0) Then
                        nID = lread.GetValue(0)
                        ' GetString throws if column 1 is NULL. The Catch then reports it, and the
                        ' items already added stay in the list.
                        sName = "" & lread.GetString(1) & NumberedStrings.GetString(219668) & lread.GetValue(2)
                        Dim nItemIndex As Integer = .Items.Add(New Combo_Item(nID, sName))
                    End If
                End While
            End With
            lread.Close()
        Catch ex As Exception
            ' The error is only reported and not rethrown, so the caller gets the placeholder plus
            ' any rows read before the failure.
            Call CreateErrorEMailMessage(Me, NumberedStrings.GetString(219679), ex.Message, True, "")
        End Try
        lcmd = Nothing

        ' The shared connection is closed on exit, even if it was already open before this method
        ' ran.
        c1a5f6184e573d28d1024ab8c9e47e98c.SharedConnection.Close()
    End Sub

    ''' <summary>
    ''' The formatted date is written straight into the cell, and setting Value in code does not
    ''' raise CellEndEdit. Picking a date therefore sets the modified flag here.
    ''' </summary>
    Private Sub cd62de1b826f256661dac5e638db0ab1b(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ClosedEventArgs) Handles c57373b6614a76ee4623600b6fb824c4a.Closed
        Dim nCurrCol As Integer = Me.c3180ca08d6d2c8e3e2124022446f4baf.CurrentCellAddress.X
        Dim nCurrRow As Integer = Me.c3180ca08d6d2c8e3e2124022446f4baf.CurrentCellAddress.Y
        If nCurrCol = 2 Then
            ' Date.MinValue is taken to mean no date was chosen and clears the cell.
            If c57373b6614a76ee4623600b6fb824c4a.DateTime.Date <> Date.MinValue Then
                With Me.c3180ca08d6d2c8e3e2124022446f4baf.Rows(nCurrRow).Cells(nCurrCol)
                    ' Month, day and year are joined by the separator string without zero padding,
                    ' so month 3 and day 7 produce "3" and "7".
                    .Value = c57373b6614a76ee4623600b6fb824c4a.DateTime.Month & NumberedStrings.GetString(219728) & c57373b6614a76ee4623600b6fb824c4a.DateTime.Day & NumberedStrings.GetString(219728) & c57373b6614a76ee4623600b6fb824c4a.DateTime.Year
                End With
                c361911c491ac11e4e043b815e68f9a4e = True
            Else
                Me.c3180ca08d6d2c8e3e2124022446f4baf.Rows(nCurrRow).Cells(nCurrCol).Value = ""
            End If
        End If
        ' The picker is hidden whichever column was current.
        c57373b6614a76ee4623600b6fb824c4a.Visible = False
    End Sub

    Private Sub c6a1fe90bcd83a42203b7c09f04dc2b0a(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles c3180ca08d6d2c8e3e2124022446f4baf.CellEndEdit
        ' to determine if the grid has been modified
        c361911c491ac11e4e043b815e68f9a4e = True
    End Sub

    ''' <summary>
    ''' Each grid column has its own editor control laid over the current cell; column 2 uses the
    ''' date picker and column 6 has none. Every case must hide all the other editors, so a new
    ''' editor needs a hide line in every case. Columns past 6 match no case and leave the editors
    ''' as they were.
    ''' </summary>
    Private Sub c869e94045ce9017ee31a6ac25b466b2f(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles c3180ca08d6d2c8e3e2124022446f4baf.CellEnter
        Dim nCurrCol As Integer
        Dim nCurrRow As Integer
        Dim nLeft As Integer
        Dim nTop As Integer
        Try
            nCurrCol = Me.c3180ca08d6d2c8e3e2124022446f4baf.CurrentCellAddress.X
            nCurrRow = Me.c3180ca08d6d2c8e3e2124022446f4baf.CurrentCellAddress.Y
            ' The cell rectangle is relative to the grid, and adding the grid's Left and Top moves
            ' it into the grid's parent coordinates, so the editors must share the grid's parent.
            ' A cell that is not displayed gives an empty rectangle, which puts the editor at the
            ' grid's top-left corner.
            nLeft = Me.c3180ca08d6d2c8e3e2124022446f4baf.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Left + Me.c3180ca08d6d2c8e3e2124022446f4baf.Left
            nTop = Me.c3180ca08d6d2c8e3e2124022446f4baf.GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, False).Top + Me.c3180ca08d6d2c8e3e2124022446f4baf.Top

            Select Case nCurrCol
                Case 0
                    ' The cell value is stored in the shared field and then copied to the editor
                    ' text. An empty cell gives empty text.
                    c148c9843dec08a57e875dcc66945dc63 = Me.c3180ca08d6d2c8e3e2124022446f4baf.Rows(nCurrRow).Cells(nCurrCol).Value
                    cfd816ebcefe13648c0b79476f6187f1d.Left = nLeft
                    cfd816ebcefe13648c0b79476f6187f1d.Top = nTop
                    cfd816ebcefe13648c0b79476f6187f1d.Width = Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(nCurrCol).Width
                    cfd816ebcefe13648c0b79476f6187f1d.Visible = True
                    cfd816ebcefe13648c0b79476f6187f1d.Text = c148c9843dec08a57e875dcc66945dc63
                    c871b9fe1224fe3bea4209de453ffa928.Visible = False
                    c57373b6614a76ee4623600b6fb824c4a.Visible = False
                    ca4dd3df77b8058435a57af72f5f00f45.Visible = False
                    cb732044657de607c3bb52987003b8c32.Visible = False
                    c4db4dc8b1460e274b329ec768687a9ac.Visible = False

                Case 1
                    c148c9843dec08a57e875dcc66945dc63 = Me.c3180ca08d6d2c8e3e2124022446f4baf.Rows(nCurrRow).Cells(nCurrCol).Value
                    c871b9fe1224fe3bea4209de453ffa928.Left = nLeft
                    c871b9fe1224fe3bea4209de453ffa928.Top = nTop
                    c871b9fe1224fe3bea4209de453ffa928.Width = Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(nCurrCol).Width
                    c871b9fe1224fe3bea4209de453ffa928.Text = c148c9843dec08a57e875dcc66945dc63
                    c871b9fe1224fe3bea4209de453ffa928.Visible = True
                    cfd816ebcefe13648c0b79476f6187f1d.Visible = False
                    c57373b6614a76ee4623600b6fb824c4a.Visible = False
                    ca4dd3df77b8058435a57af72f5f00f45.Visible = False
                    cb732044657de607c3bb52987003b8c32.Visible = False
                    c4db4dc8b1460e274b329ec768687a9ac.Visible = False

                ' This case loads the cell's date into the date picker, or clears the picker when
                ' the cell holds no date.
                Case 2
                    Dim sDate As String = "" & Me.c3180ca08d6d2c8e3e2124022446f4baf.Rows(nCurrRow).Cells(nCurrCol).Value
                    Dim aParts() As String = sDate.Split(New String() {NumberedStrings.GetString(219728)}, StringSplitOptions.None)
                    If aParts.Length = 3 Then
                        c57373b6614a76ee4623600b6fb824c4a.EditValue = New Date(CInt(aParts(2)), CInt(aParts(0)), CInt(aParts(1)))
                    Else
                        c57373b6614a76ee4623600b6fb824c4a.EditValue = Nothing
                    End If

                    c57373b6614a76ee4623600b6fb824c4a.Left = nLeft
                    c57373b6614a76ee4623600b6fb824c4a.Top = nTop
                    c57373b6614a76ee4623600b6fb824c4a.Width = Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(nCurrCol).Width
                    c57373b6614a76ee4623600b6fb824c4a.Visible = True
                    cfd816ebcefe13648c0b79476f6187f1d.Visible = False
                    c871b9fe1224fe3bea4209de453ffa928.Visible = False
                    ca4dd3df77b8058435a57af72f5f00f45.Visible = False
                    cb732044657de607c3bb52987003b8c32.Visible = False
                    c4db4dc8b1460e274b329ec768687a9ac.Visible = False

                Case 3
                    c148c9843dec08a57e875dcc66945dc63 = Me.c3180ca08d6d2c8e3e2124022446f4baf.Rows(nCurrRow).Cells(nCurrCol).Value
                    ca4dd3df77b8058435a57af72f5f00f45.Left = nLeft
                    ca4dd3df77b8058435a57af72f5f00f45.Top = nTop
                    ca4dd3df77b8058435a57af72f5f00f45.Width = Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(nCurrCol).Width
                    ca4dd3df77b8058435a57af72f5f00f45.Text = c148c9843dec08a57e875dcc66945dc63
                    ca4dd3df77b8058435a57af72f5f00f45.Visible = True
                    cfd816ebcefe13648c0b79476f6187f1d.Visible = False
                    c871b9fe1224fe3bea4209de453ffa928.Visible = False
                    c57373b6614a76ee4623600b6fb824c4a.Visible = False
                    cb732044657de607c3bb52987003b8c32.Visible = False
                    c4db4dc8b1460e274b329ec768687a9ac.Visible = False

                Case 4
                    c148c9843dec08a57e875dcc66945dc63 = Me.c3180ca08d6d2c8e3e2124022446f4baf.Rows(nCurrRow).Cells(nCurrCol).Value
                    cb732044657de607c3bb52987003b8c32.Left = nLeft
                    cb732044657de607c3bb52987003b8c32.Top = nTop
                    cb732044657de607c3bb52987003b8c32.Width = Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(nCurrCol).Width
                    cb732044657de607c3bb52987003b8c32.Text = c148c9843dec08a57e875dcc66945dc63
                    cb732044657de607c3bb52987003b8c32.Visible = True
                    cfd816ebcefe13648c0b79476f6187f1d.Visible = False
                    c871b9fe1224fe3bea4209de453ffa928.Visible = False
                    c57373b6614a76ee4623600b6fb824c4a.Visible = False
                    ca4dd3df77b8058435a57af72f5f00f45.Visible = False
                    c4db4dc8b1460e274b329ec768687a9ac.Visible = False

                Case 5
                    c148c9843dec08a57e875dcc66945dc63 = Me.c3180ca08d6d2c8e3e2124022446f4baf.Rows(nCurrRow).Cells(nCurrCol).Value
                    c4db4dc8b1460e274b329ec768687a9ac.Left = nLeft
                    c4db4dc8b1460e274b329ec768687a9ac.Top = nTop
                    c4db4dc8b1460e274b329ec768687a9ac.Width = Me.c3180ca08d6d2c8e3e2124022446f4baf.Columns(nCurrCol).Width
                    c4db4dc8b1460e274b329ec768687a9ac.Text = c148c9843dec08a57e875dcc66945dc63
                    c4db4dc8b1460e274b329ec768687a9ac.Visible = True
                    cfd816ebcefe13648c0b79476f6187f1d.Visible = False
                    c871b9fe1224fe3bea4209de453ffa928.Visible = False
                    c57373b6614a76ee4623600b6fb824c4a.Visible = False
                    ca4dd3df77b8058435a57af72f5f00f45.Visible = False
                    cb732044657de607c3bb52987003b8c32.Visible = False
                Case 6
                    c4db4dc8b1460e274b329ec768687a9ac.Visible = False
                    cfd816ebcefe13648c0b79476f6187f1d.Visible = False
                    c871b9fe1224fe3bea4209de453ffa928.Visible = False
                    c57373b6614a76ee4623600b6fb824c4a.Visible = False
                    ca4dd3df77b8058435a57af72f5f00f45.Visible = False
                    cb732044657de607c3bb52987003b8c32.Visible = False
            End Select

        Catch ex As Exception
            ' Only the stack trace is shown, and the editors keep whatever state they had when the
            ' exception was thrown.
            Call CreateErrorEMailMessage(Me, ex.StackTrace, "", True, CStr(True))
        End Try
    End Sub

#End Region

End Class
