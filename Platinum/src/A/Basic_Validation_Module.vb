' Checks one Windows Forms control at a time. When a check fails, it shows a message box, moves
' focus or selection back to the control, and returns False, so a caller can stop at the first bad
' field. Every message uses the single shared title, so changing Message_title affects all later
' checks. Combo_Item pairs a stored value with display text, and Validate_Exception carries an
' empty message.
Imports Platinum
Namespace Global.A
Module Basic_Validation_Module

    ''' <summary>
    ''' A ComboBox with no DisplayMember shows an item's ToString. That means only Item_Text appears
    ''' on screen, while Item_Value stays attached to the selected entry.
    ''' </summary>
    Public Class Combo_Item
        Public Item_Value As Object
        Public Item_Text As String

        Public Sub New(ByVal value As Object, ByVal text As String)
            Item_Value = value
            Item_Text = text
        End Sub

        Public Overrides Function ToString() As String
            Return Item_Text
        End Function

    End Class

    ''' <summary>
    ''' Passes an empty string to Exception, so any text shown for this exception must come from
    ''' elsewhere.
    ''' </summary>
    Public Class Validate_Exception
        Inherits Exception

        Public Sub New()
            MyBase.New("")
        End Sub

    End Class

    Public Class basic_Validate
        Private Shared Messagetitle As String = "Missing Information"
        Public Shared Property Message_title() As String
            Get
                Return Messagetitle
            End Get
            Set(ByVal value As String)
                Messagetitle = value
            End Set
        End Property

        ''' <summary>
        ''' Trim runs first, so a box holding only spaces counts as empty. Select puts focus back in
        ''' the box so the user can type immediately.
        ''' </summary>
        Public Shared Function sub_Text_Box(ByVal text_box As TextBox, ByVal message As String) As Boolean

            If Trim(text_box.Text) = "" Then
                MessageBox.Show(message & " is required", Message_title)
                text_box.Select()
                Return False
            End If
            Return True

        End Function

        ''' <summary>
        ''' Tests the typed Text, not the selected index, so text that is not in the list still
        ''' passes.
        ''' </summary>
        Public Shared Function sub_Combo_Box(ByVal combo_box As System.Windows.Forms.ComboBox, ByVal message As String) As Boolean

            If Trim(combo_box.Text) = "" Then
                Dim dR As DialogResult
                dR = MessageBox.Show(message & " is required", Message_title)
                combo_box.Select()
                Return False
            End If
            Return True

        End Function

        Public Shared Function combo_Box_edit(ByVal combo_box As DevExpress.XtraEditors.ComboBoxEdit, ByVal message As String) As Boolean

            If Trim(combo_box.Text) = "" Then
                Dim dR As DialogResult
                dR = MessageBox.Show(message & " is required", Message_title)
                combo_box.Select()
                Return False
            End If
            Return True

        End Function

        ''' <summary>
        ''' Only FormatException is caught. An empty box fails with the format message. An
        ''' OverflowException, for example from a value far beyond Decimal range, reaches the
        ''' caller.
        ''' </summary>
        Public Shared Function check_if_Numerical(ByVal text_box As TextBox, ByVal message As String) As Boolean
            Try
                Dim numeric As Decimal
                numeric = Convert.ToDecimal(text_box.Text)
                Return True
            Catch ex As FormatException
                Dim dR As DialogResult
                dR = MessageBox.Show(message & " must be in numerical format.", Message_title)
                text_box.SelectAll()
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Requires a whole number in Int32 range. For example, "12.5" fails with the format
        ''' message, while "3000000000" raises OverflowException, which is not caught here.
        ''' </summary>
        Public Shared Function check_if_Numerical_Zero(ByVal text_box As TextBox, ByVal message As String) As Boolean
            Try
                Dim numeric As Integer
                numeric = Convert.ToInt32(text_box.Text)
                Return True
            Catch ex As FormatException
                MessageBox.Show(message & " must be in numerical format.", Message_title)
                text_box.SelectAll()
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Convert.ToDateTime parses with the current culture, so which texts pass depends on the
        ''' machine's date settings.
        ''' </summary>
        Public Shared Function Check_If_DateTime(ByVal text_box As TextBox, ByVal message As String) As Boolean
            Try
                Dim date_and_Time As DateTime
                date_and_Time = Convert.ToDateTime(text_box.Text)
                Return True
            Catch ex As FormatException
                Dim dR As DialogResult
                dR = MessageBox.Show(message & " must be in a Date format.", Message_title)
                text_box.SelectAll()
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reads the editor's displayed Text rather than its date value.
        ''' </summary>
        Public Shared Function check_if_DateTime_date_time_Picker(ByVal text_box As DevExpress.XtraEditors.DateEdit, ByVal message As String) As Boolean
            Try
                Dim date_and_Time As DateTime
                date_and_Time = Convert.ToDateTime(text_box.Text)
                Return True
            Catch ex As FormatException
                Dim dR As DialogResult
                dR = MessageBox.Show(message & " must be in a Date format.", Message_title)
                text_box.SelectAll()
                Return False
            End Try
        End Function

        ''' <summary>
        ''' A blank box is accepted. Otherwise the text must be exactly 10 characters long and
        ''' IsNumeric, so "0123456789" passes and "12345" fails.
        ''' </summary>
        Public Shared Function check_Masked_Box_Is_Number(ByVal text_box As MaskedTextBox, ByVal message As String) As Boolean

            If Trim(text_box.Text) = "" Then Return True

            If Len(text_box.Text) = 10 And IsNumeric(text_box.Text) Then Return True

            Dim dR As DialogResult
            dR = MessageBox.Show(message & " must be in a Number format.", Message_title)
            text_box.SelectAll()
            Return False

        End Function

        ''' <summary>
        ''' Formatting to a short date and parsing it back drops the time, so only calendar days are
        ''' compared. With num_days 30, a date 31 days ahead shows the message and returns True. A
        ''' date inside the limit returns False, and so does unparseable text after its format
        ''' message.
        ''' </summary>
        Public Shared Function sub_Text_Box_Future_Date(ByVal text_box As TextBox, ByVal message As String, ByVal num_days As Integer) As Boolean

            Try
                Dim Future_Date As Date = CDate(Convert.ToDateTime(text_box.Text).ToShortDateString)

                If Future_Date > Today.AddDays(num_days) Then
                    Dim dR As DialogResult = MessageBox.Show(message & " is a Future Date, maximum permissible is " & CStr(Today.AddDays(num_days)) & " - Proceed ?", Message_title)
                    text_box.SelectAll()
                    Return True
                End If
            Catch ex As FormatException
                MessageBox.Show(message & " must be in a Date format.", Message_title)
                text_box.SelectAll()
                Return False
            End Try

            Return False

        End Function

        ''' <summary>
        ''' Works like the future-date check in reverse. With num_days 7, a date 8 days ago shows
        ''' the message and returns True, while any date from 7 days ago onward returns False.
        ''' </summary>
        Public Shared Function sub_Text_Box_Past_Date(ByVal text_box As TextBox, ByVal message As String, ByVal num_days As Integer) As Boolean

            Try
                Dim Past_Date As Date = CDate(Convert.ToDateTime(text_box.Text).ToShortDateString)

                If Past_Date < Today.AddDays(-num_days) Then
                    Dim dR As DialogResult = MessageBox.Show(message & " is too far in the Past. Earliest allowed is " & CStr(Today.AddDays(-num_days)) & " - Proceed ?", Message_title)
                    text_box.SelectAll()
                    Return True
                End If
            Catch ex As FormatException
                Dim dR As DialogResult = MessageBox.Show(message & " must be in a Date format.", Message_title)
                text_box.SelectAll()
                Return False
            End Try

            Return False

        End Function

        ''' <summary>
        ''' Focus is called before SelectAll, so the highlighted text ends up in the active control.
        ''' </summary>
        Public Shared Function Check_Masked_Text_Box_DateTime(ByVal text_box As MaskedTextBox, ByVal message As String) As Boolean
            Try
                Dim date_and_Time As DateTime
                date_and_Time = Convert.ToDateTime(text_box.Text)
                Return True
            Catch ex As FormatException
                Dim dR As DialogResult
                dR = MessageBox.Show(message & " must be in a Date format.", Message_title)
                text_box.Focus()
                text_box.SelectAll()
                Return False
            End Try
        End Function

        ''' <summary>
        ''' The DateEdit is used only to refocus and select after a failure. The test itself is made
        ''' on End_Time.
        ''' </summary>
        Public Shared Function Time_Check(ByVal End_Time_Text_Date As DevExpress.XtraEditors.DateEdit, ByVal End_Time As DateTime, ByVal message As String) As Boolean
            Try

                Dim date_and_Time As DateTime = Convert.ToDateTime(End_Time)

            Catch ex As FormatException

                Dim dR As DialogResult
                dR = MessageBox.Show(message & " must be in a Date format.", Message_title)
                End_Time_Text_Date.Focus()
                End_Time_Text_Date.SelectAll()
                Return False

            End Try

            ' Now includes the current time, so an End_Time even one minute earlier today fails
            ' this check.
            If End_Time < Now Then
                Dim dR As DialogResult
                dR = MessageBox.Show(message & " must be on or after today.", Message_title)
                End_Time_Text_Date.Focus()
                End_Time_Text_Date.SelectAll()
                Return False
            End If

            Return True
        End Function

    End Class

End Module
End Namespace
