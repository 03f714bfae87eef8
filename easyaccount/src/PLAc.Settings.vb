' Resets the profit flag and amount, limits both date pickers to the current accounting period
' with defaults at its start and end, and hides a group panel. A separate lookup reads the
' profit-and-loss journal voucher rows for the current company and year and reports the side and
' amount of the profit-and-loss ledger entry.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class PLAc
    Inherits System.Windows.Forms.Form

    Private Sub LoadSettings()
      Me.Text = FText("Trading, Profit & Loss Account")
      IsProfit = False
      PLAmount = 0

      ' Each limit is the period date formatted with CSDateFormat and converted back by CDate.
      DateEdit1.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
      DateEdit1.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
      DateEdit1.DateTime = CSFromDate
      DateEdit2.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
      DateEdit2.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
      DateEdit2.DateTime = CSToDate

      GroupControl2.Visible = False

    End Sub

    Private Function IsPLTransFound() As Dictionary(Of Boolean, Decimal)
        Dim Sqlstr As String
        Dim Found As Boolean
        Dim PLRec As New Dictionary(Of Boolean, Decimal)
        Dim PLAmt As Decimal
        PLAmt = 0
        Found = False
        Sqlstr = ConfigurationManager.AppSettings("MyConnectionString")
        Using sqlConnection As New SqlConnection(Sqlstr)
            sqlConnection.Open()
            Dim sqlreader As SqlDataReader
            Dim sqlCommand As New SqlCommand("SELECT * FROM transdata where compid=@compid and year=@year and vouchertype='Journal' and vouchername='PLVoucher'", sqlConnection)
            sqlCommand.Parameters.AddWithValue("@compid", CStr(MyCompanyID))
            ' A null CurAcYear is sent as an empty string.
            sqlCommand.Parameters.AddWithValue("@year", If(CurAcYear, String.Empty))
            sqlreader = sqlCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With sqlreader
                If .HasRows Then
                    Do While .Read
                        ' Only the first row whose ledger passes IsPLLedger counts, because both
                        ' branches exit the loop.
                        If IsPLLedger(CInt(.Item("ledgerid"))) Then
                            If .Item("credit") > 0 Then
                                Found = False
                                PLAmt = CDec(.Item("credit"))
                                Exit Do
                            Else
                                Found = True
                                PLAmt = CDec(.Item("debit"))
                                Exit Do
                            End If
                        End If
                    Loop
                End If
            End With
        End Using
        ' The single entry is False with 0 when no row matches. A row with credit 500 gives
        ' False:500, and a row with credit 0 and debit 300 gives True:300.
        PLRec.Add(Found, PLAmt)
        Return PLRec
    End Function

#Region " Private Declarations "
#End Region

End Class
