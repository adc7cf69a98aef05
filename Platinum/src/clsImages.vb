' Loads image records from the database through stored procedures and copies each row into the
' properties of this one instance. GetPatientImages looks up images by patient id and category id,
' refills the properties for each row, and adds one node per row under a caller-supplied parent in
' the tree list held by frmMain.myEdit.ThisNote. GetImageInfo loads a single image by id,
' including its patient, category and category name. Both methods use gConnection, opening it if
' it is closed and closing it before returning, and both send exceptions to
' CreateErrorEMailMessage.
Imports System.Data.SqlClient

Public Class clsImages
    Private intImageId As Integer
    Private strDescription As String
    Private strImageName As String
    Private strScanDate As String
    Private strScannedBy As String
    Private strPath As String
    Private intPatientId As Integer
    Private intCategoryId As Integer
    Private strCategoryName As String

    Public Property CategoryName() As String
        Get
            Return strCategoryName
        End Get
        Set(ByVal value As String)
            strCategoryName = value
        End Set
    End Property

    Public Property CategoryId() As Integer
        Get
            Return intCategoryId
        End Get
        Set(ByVal value As Integer)
            intCategoryId = value
        End Set
    End Property


    Public Property PatientId() As Integer
        Get
            Return intPatientId
        End Get
        Set(ByVal value As Integer)
            intPatientId = value
        End Set
    End Property

    Public Property Path() As String
        Get
            Return strPath
        End Get
        Set(ByVal value As String)
            strPath = value
        End Set
    End Property

    Public Property ScannedBy() As String
        Get
            Return strScannedBy
        End Get
        Set(ByVal value As String)
            strScannedBy = value
        End Set
    End Property
    Public Property ScanDate() As String
        Get
            Return strScanDate
        End Get
        Set(ByVal value As String)
            strScanDate = value
        End Set
    End Property
    Public Property ImageName() As String
        Get
            Return strImageName
        End Get
        Set(ByVal value As String)
            strImageName = value
        End Set
    End Property

    Public Property ImageId() As Integer
        Get
            Return intImageId
        End Get
        Set(ByVal value As Integer)
            intImageId = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return strDescription
        End Get
        Set(ByVal value As String)
            strDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Every row overwrites the same properties, so after the loop they hold the last row whose
    ''' column 0 was not null. objRoot is the parent node passed to AppendNode for every row.
    ''' </summary>
    Public Sub GetPatientImages(ByVal intPatId As Integer, ByVal intCatId As Integer, ByRef objRoot As Object)

        Const intOptions = 1679
        Dim sscString As String = myConsts.Statment(intOptions)
        Dim cmd As New SqlCommand(sscString, gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue(myConsts.Statment(823), intPatId)
        cmd.Parameters.AddWithValue(myConsts.Statment(1724), intCatId)
        Dim dbRead As SqlDataReader
        Dim myTree As DevExpress.XtraTreeList.TreeList

        Try
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If


            dbRead = cmd.ExecuteReader()

            While dbRead.Read()
                If dbRead.IsDBNull(0) = False Then
                    With Me
                        .ImageId = dbRead.GetValue(0)
                        ' A null text column is read as an empty string.
                        .Description = "" & dbRead.GetValue(1)
                        ' The DateTime is turned into text by implicit conversion into the String
                        ' property, so the stored form follows the current culture's date format.
                        ' A null date makes GetDateTime throw.
                        .ScanDate = dbRead.GetDateTime(3)
                        ScannedBy = "" & dbRead.GetValue(4)
                        .Path = "" & dbRead.GetValue(5)
                        .ImageName = "" & dbRead.GetValue(6)
                    End With
                End If

                ' The tree is fetched from frmMain again on each row. The same parent objRoot is
                ' reused each time, so all appended nodes are siblings.
                myTree = frmMain.myEdit.ThisNote.myTree

                ' The node's three cells come from myConsts.Statment entries, not from the row.
                ' The append sits outside the null test, so a node is added for every row read,
                ' including rows whose column 0 is null.
                myTree.AppendNode(New Object() {myConsts.Statment(1768), myConsts.Statment(1799), myConsts.Statment(1834)}, objRoot)

            End While

            dbRead.Close()
            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            cmd = Nothing
            gConnection.Close()
            CreateErrorEMailMessage(myConsts.Statment(1857), ex.StackTrace, ex.Message, True, "")
        End Try
        ' These lines run after both the success path and the error path, so Close is called a
        ' second time; SqlConnection.Close does nothing on a connection that is already closed.
        cmd = Nothing
        gConnection.Close()
    End Sub

    ''' <summary>
    ''' Fills all nine properties from columns 0 to 8 of the first row, or changes nothing if there
    ''' is no row or column 0 is null. Unlike the other text columns, column 5 is read with
    ''' GetString and has no fallback, so a null there throws and lands in the Catch block.
    ''' </summary>
    Public Sub GetImageInfo(ByVal intImageId As Integer)

        Const intOptions = 1910
        Dim sscString As String = myConsts.Statment(intOptions)
        Dim cmd As New SqlCommand(sscString, gConnection)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue(myConsts.Statment(1947), intImageId)

        Try
            If gConnection.State = ConnectionState.Closed Then
                cmd.Connection.Open()
            End If


            Dim dbRead2 As SqlDataReader = cmd.ExecuteReader()

            If dbRead2.Read() Then
                If dbRead2.IsDBNull(0) = False Then
                    With Me

                        .ImageId = dbRead2.GetValue(0)
                        .PatientId = dbRead2.GetValue(1)
                        .CategoryId = dbRead2.GetValue(2)
                        .Description = "" & dbRead2.GetValue(3)
                        .ScanDate = dbRead2.GetDateTime(4)
                        .ScannedBy = dbRead2.GetString(5)
                        .Path = "" & dbRead2.GetValue(6)
                        .ImageName = "" & dbRead2.GetValue(7)
                        .CategoryName = "" & dbRead2.GetValue(8)

                    End With
                End If
            End If

            dbRead2.Close()
            cmd = Nothing
            gConnection.Close()
        Catch ex As Exception
            cmd = Nothing
            gConnection.Close()
            CreateErrorEMailMessage(myConsts.Statment(1857), ex.StackTrace, ex.Message, True, "")
        End Try

        cmd = Nothing
        gConnection.Close()

    End Sub

End Class
