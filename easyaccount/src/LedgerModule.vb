' Checks whether the company in MyCompanyID has active ledgers in a given account group or
' subgroup, reads one ledger's TDS flag, and renumbers the cash receipt and cash payment vouchers
' of the current accounting year. Each lookup opens its own connection from the MyConnectionString
' app setting inside a Using block and runs one parameterised query. It then decides from HasRows
' alone, so the selected columns and ORDER BY do not change the answer. The two renumbering
' routines read voucher groups on one connection and write the new numbers through a transaction
' on a second connection, committing only after the loop ends. MyCompanyID and CurAcYear are
' shared values that these methods read but do not set.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Configuration

Module LedgerModule
    ''' <summary>
    ''' Selects the entry of a ledger list whose ItemData is LedgerID, as a saved entry's ledger is
    ''' shown again after its list is reloaded. The selection stays as it is when the list does
    ''' not hold that ledger.
    ''' </summary>
    Public Sub SelectLedger(ByVal Box As DevExpress.XtraEditors.ComboBoxEdit, ByVal LedgerID As Integer)
        ' Items are scanned from the top and the loop stops at the first match, so when two
        ' entries carry the same LedgerID the earlier one is selected; an empty list skips the
        ' loop entirely.
        For i As Integer = 0 To Box.Properties.Items.Count - 1
            ' Every item is cast to LedList, so an item of any other type raises an
            ' InvalidCastException instead of being skipped.
            If CType(Box.Properties.Items(i), LedList).ItemData() = LedgerID Then
                Box.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns True when the company has at least one active ledger under a group whose SubGroup is
    ''' Sales Account. The rows are never read, because HasRows already tells whether the query
    ''' matched.
    ''' </summary>
    Public Function IsSalesLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        ' The connection string is read from the application settings on every call, and nothing
        ' is kept between calls.
        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            sqlqry = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON " & _
            "LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Sales Account')) AND (LedgerMast.Active ='True') AND (LedgerMast.CompID = @CompID)" & _
            " ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            ' CompID is bound as a parameter, so ledgers of other companies in the same tables are
            ' left out of the match.
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsSalesLedgerFound = True
            Else
                IsSalesLedgerFound = False
            End If
        End Using

    End Function
    ''' <summary>
    ''' Reads the IsTDS column of one ledger of the current company. When no row matches, neither
    ''' branch assigns the function name, so the call returns False, the Boolean default; an ID
    ''' belonging to another company gives False too.
    ''' </summary>
    Public Function IsTDSEnabledLedger(ByVal ExLedgerID As Integer) As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            sqlqry = "SELECT IsTDS FROM LedgerMast WHERE ledgerid=@LedgerID and CompID = @CompID"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@LedgerID", ExLedgerID)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                ' Only the first returned row is read, and any further rows for the same ledger ID
                ' are ignored.
                sqlr.Read()
                ' The column comes back as an Object and is compared with True through late
                ' binding, so a bit value of 1 takes the first branch.
                If sqlr("istds") = True Then
                    IsTDSEnabledLedger = True
                Else
                    IsTDSEnabledLedger = False
                End If
            End If
        End Using

    End Function
    ''' <summary>
    ''' Unlike the sales and purchase checks, this one filters on GrpMast.GroupName, not SubGroup,
    ''' so only ledgers whose group is named Service Income count.
    ''' </summary>
    Public Function IsServiceLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            sqlqry = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON " & _
            "LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.GroupName IN ('Service Income')) AND (LedgerMast.Active ='True') AND (LedgerMast.CompID = @CompID)" & _
            " ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsServiceLedgerFound = True
            Else
                IsServiceLedgerFound = False
            End If
        End Using

    End Function
    ''' <summary>
    ''' Same check as IsServiceLedgerFound, but for the group named Rental Income.
    ''' </summary>
    Public Function IsRentalLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            sqlqry = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON " & _
            "LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.GroupName IN ('Rental Income')) AND (LedgerMast.Active ='True') AND (LedgerMast.CompID = @CompID)" & _
            " ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsRentalLedgerFound = True
            Else
                IsRentalLedgerFound = False
            End If
        End Using

    End Function
    ''' <summary>
    ''' Returns True when the company has either an active Purchase Account ledger or an active
    ''' ledger in the Maintenance Purchase group under Indirect Expenses.
    ''' </summary>
    Public Function IsPurchaseLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            ' SQL evaluates AND before OR, so the WHERE clause splits into two complete branches,
            ' which is why Active and CompID appear in each. Dropping them from the second branch
            ' would let inactive Maintenance Purchase ledgers, or those of another company, make
            ' the result True.
            sqlqry = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON " & _
            "LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Purchase Account')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID =@CompID)" & _
            " OR (GrpMast.SubGroup IN ('Indirect Expenses')) AND (LedgerMast.Active = 'True') AND (LedgerMast.CompID =@CompID) AND (GrpMast.GroupName IN ('Maintenance Purchase'))" & _
            " ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsPurchaseLedgerFound = True
            Else
                IsPurchaseLedgerFound = False
            End If
        End Using

    End Function
    ''' <summary>
    ''' Subgroup check for Purchase Return ledgers, built the same way as IsSalesLedgerFound.
    ''' </summary>
    Public Function IsPurchaseReturnLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            sqlqry = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON " & _
            "LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Purchase Return')) AND (LedgerMast.Active ='True') AND (LedgerMast.CompID = @CompID)" & _
            " ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsPurchaseReturnLedgerFound = True
            Else
                IsPurchaseReturnLedgerFound = False
            End If
        End Using

    End Function
    ''' <summary>
    ''' Subgroup check for Sales Return ledgers, built the same way as IsSalesLedgerFound.
    ''' </summary>
    Public Function IsSalesReturnLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            sqlqry = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON " & _
            "LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Sales Return')) AND (LedgerMast.Active ='True') AND (LedgerMast.CompID = @CompID)" & _
            " ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsSalesReturnLedgerFound = True
            Else
                IsSalesReturnLedgerFound = False
            End If
        End Using

    End Function
    ''' <summary>
    ''' TOP 1 caps the result at one row; HasRows gives the same answer either way, because one
    ''' matching ledger is enough.
    ''' </summary>
    Public Function IsCashLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            sqlqry = "SELECT TOP 1 LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON " & _
            "LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Cash on Hand')) AND LedgerMast.Active ='True' AND LedgerMast.CompID = @CompID ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsCashLedgerFound = True
            Else
                IsCashLedgerFound = False
            End If
        End Using
    End Function
    ''' <summary>
    ''' True when an active Bank Accounts or Cash on Hand ledger of this company exists.
    ''' </summary>
    Public Function IsCashBankLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            Dim mcount As Byte = 0


            ' Both subgroups are limited by Active and CompID, so a cash ledger of another company
            ' or an inactive one does not count.
            sqlqry = "SELECT GrpMast.SubGroup, LedgerMast.LedgerID, LedgerMast.LedgerName FROM LedgerMast INNER JOIN GrpMast ON " & _
                                        "LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('Bank Accounts', 'Cash on Hand') AND " & _
                                        "(LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsCashBankLedgerFound = True
            Else
                IsCashBankLedgerFound = False
            End If
        End Using

    End Function
    ''' <summary>
    ''' Narrower than IsCashBankLedgerFound: only Bank Accounts ledgers count, so a company that has
    ''' only a cash ledger gets False here and True there.
    ''' </summary>
    Public Function IsBankLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            Dim mcount As Byte = 0


            ' As in IsCashBankLedgerFound, every condition applies to every row.
            sqlqry = "SELECT GrpMast.SubGroup, LedgerMast.LedgerID, LedgerMast.LedgerName FROM LedgerMast INNER JOIN GrpMast ON " & _
                                        "LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('Bank Accounts') AND " & _
                                        "LedgerMast.Active = 'True' AND LedgerMast.CompID = @CompID ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsBankLedgerFound = True
            Else
                IsBankLedgerFound = False
            End If
        End Using

    End Function
    Public Function IsSalaryLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            Dim mcount As Byte = 0


            ' The ampersand in Salaries & Wages sits inside the SQL string literal and is part of
            ' the subgroup name, not VB concatenation.
            sqlqry = "SELECT GrpMast.SubGroup, LedgerMast.LedgerID, LedgerMast.LedgerName FROM LedgerMast INNER JOIN GrpMast ON " & _
                                        "LedgerMast.GroupID = GrpMast.GroupID WHERE GrpMast.SubGroup IN ('Salaries & Wages') AND " & _
                                        "(LedgerMast.Active = 'True') AND (LedgerMast.CompID = @CompID) " & _
                                        "ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsSalaryLedgerFound = True
            Else
                IsSalaryLedgerFound = False
            End If
        End Using
    End Function
    ''' <summary>
    ''' Both SubGroup and GroupName must match, so a Job Work Expense group filed under a subgroup
    ''' other than Direct Expenses does not count.
    ''' </summary>
    Public Function IsJobWorkOutwardLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            sqlqry = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON " & _
            "LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Direct Expenses')) AND (GrpMast.GroupName IN ('Job Work Expense')) AND (LedgerMast.Active ='True') AND (LedgerMast.CompID = @CompID)" & _
            " ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsJobWorkOutwardLedgerFound = True
            Else
                IsJobWorkOutwardLedgerFound = False
            End If
        End Using

    End Function
    ''' <summary>
    ''' Inward counterpart of IsJobWorkOutwardLedgerFound: the Job Work Income group under Direct
    ''' Incomes.
    ''' </summary>
    Public Function IsJobWorkInwardLedgerFound() As Boolean
        Dim connetionString As String
        Dim sqlr As SqlDataReader
        Dim sqlcmd As SqlCommand
        Dim sqlqry As String

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        Using cnn As New SqlConnection(connetionString)
            cnn.Open()

            sqlqry = "SELECT LedgerMast.LedgerName, GrpMast.SubGroup, LedgerMast.LedgerID FROM LedgerMast INNER JOIN GrpMast ON " & _
            "LedgerMast.GroupID = GrpMast.GroupID WHERE (GrpMast.SubGroup IN ('Direct Incomes')) AND (GrpMast.GroupName IN ('Job Work Income')) AND (LedgerMast.Active ='True') AND (LedgerMast.CompID = @CompID)" & _
            " ORDER BY LedgerMast.LedgerName"

            sqlcmd = New SqlCommand(sqlqry, cnn)
            sqlcmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            sqlr = sqlcmd.ExecuteReader()

            If sqlr.HasRows Then
                IsJobWorkInwardLedgerFound = True
            Else
                IsJobWorkInwardLedgerFound = False
            End If
        End Using

    End Function
    ''' <summary>
    ''' Renumbers the Cash Receipt vouchers of the current company and year from 1 upward, in order
    ''' of date and then the old EntryRefno. Errors jump to errLabel, which reports them and rolls
    ''' back any numbers already written, provided the failure comes before Commit.
    ''' </summary>
    Public Sub ArrangeCashReceiptNumbers()
        On Error GoTo errLabel

        Dim connetionString As String
        Dim oCon As SqlConnection
        Dim sqlCmd As SqlCommand
        Dim eva As String

        Dim curval As Integer
        Dim trans As SqlTransaction
        Dim oCon1 As SqlConnection
        Dim sqlCmd1 As SqlCommand
        Dim sqlRdr1 As SqlDataReader

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        oCon = New SqlConnection(connetionString)

        oCon.Open()
        sqlCmd = New SqlCommand
        sqlCmd.Connection = oCon

        ' The updates run inside this transaction so that a failure partway does not leave some
        ' vouchers renumbered and others not.
        trans = oCon.BeginTransaction
        sqlCmd.Transaction = trans

        ' The voucher type is built into both the SELECT and the UPDATE text, which keeps the two
        ' statements working on the same set of rows.
        eva = "Cash Receipt"
        curval = 1

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        ' An open SqlDataReader holds its connection and blocks other commands on it unless MARS
        ' is enabled. The reader therefore gets its own connection, while the UPDATEs use oCon.
        oCon1 = New SqlConnection(connetionString)
        oCon1.Open()
        ' GROUP BY collapses the TransData rows of one voucher into a single row per date,
        ' EntryRefno and tallyguid. Each voucher then gets one number, and the UPDATE changes all
        ' of its rows together. Example: groups read as (D1, ref 5), (D1, ref 9), (D2, ref 2)
        ' become refs 1, 2 and 3.
        sqlCmd1 = New SqlCommand("Select date, EntryRefno, tallyguid FROM TransData WHERE VoucherType = '" & eva & "' AND " & _
                                 "CompID = @CompID AND Year =@Year" & _
                                 " GROUP BY date, EntryRefno, tallyguid ORDER BY date, EntryRefno", oCon1)
        sqlCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
        ' If(CurAcYear, "") gives the parameter a String even when CurAcYear is Nothing, rather
        ' than an unset value.
        sqlCmd1.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
        ' CloseConnection ties oCon1 to the reader, so closing sqlRdr1 also closes that
        ' connection.
        sqlRdr1 = sqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)

        If sqlRdr1.HasRows Then
            While sqlRdr1.Read
                ' curval is an Integer written straight into the text. The old values are matched
                ' through parameters, so only the rows of the group just read change.
                sqlCmd.CommandText = "UPDATE transdata SET entryrefno=" & curval & " WHERE tallyguid=@tallyguid and date=@date" & _
                                     " and entryrefno=@entryrefno and VoucherType = '" & eva & "' AND " & _
                                     "CompID = @CompID AND Year =@Year"
                ' The same command object is reused for every group, so the previous parameters
                ' are cleared before the same names are added again; otherwise duplicate names
                ' would pile up.
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@tallyguid", sqlRdr1("tallyguid"))
                ' The date is sent as the value read, so the match does not depend on the
                ' server's date order.
                sqlCmd.Parameters.AddWithValue("@date", sqlRdr1("date"))
                sqlCmd.Parameters.AddWithValue("@entryrefno", sqlRdr1("entryrefno"))
                sqlCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                sqlCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                sqlCmd.ExecuteNonQuery()
                ' The counter advances once per voucher group, which gives consecutive numbers
                ' with no gaps in read order.
                curval += 1
            End While
        End If

        ' The reader, and through CloseConnection its connection, is closed before the writes are
        ' committed.
        sqlRdr1.Close()
        trans.Commit()
        ' Clearing trans after Commit means that an error while closing oCon still reaches
        ' errLabel, but skips the rollback of a transaction that is already committed.
        trans = Nothing
        sqlCmd = Nothing
        oCon.Close()
        oCon.Dispose()
        Exit Sub
errLabel:
        ' The error details are handed to ErrForm and shown before any cleanup runs.
        ErrForm.LoadSettings("LedgerModule", Err.Source, Err.Erl, Err.Description)
        ErrForm.Show()
        If oCon1 IsNot Nothing Then oCon1.Dispose()
        ' Rollback runs before oCon is disposed, because the transaction needs its connection
        ' still open. trans is Nothing when the error came before BeginTransaction or after
        ' Commit.
        If trans IsNot Nothing Then trans.Rollback()
        If oCon IsNot Nothing Then oCon.Dispose()
    End Sub
    ''' <summary>
    ''' Same routine as ArrangeCashReceiptNumbers, but for Cash Payment vouchers. The two share no
    ''' counter, so each voucher type is numbered from 1 on its own.
    ''' </summary>
    Public Sub ArrangeCashPaymentNumbers()
        On Error GoTo errLabel

        Dim connetionString As String
        Dim oCon As SqlConnection
        Dim sqlCmd As SqlCommand
        Dim eva As String

        Dim curval As Integer
        Dim trans As SqlTransaction
        Dim oCon1 As SqlConnection
        Dim sqlCmd1 As SqlCommand
        Dim sqlRdr1 As SqlDataReader

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        oCon = New SqlConnection(connetionString)

        oCon.Open()
        sqlCmd = New SqlCommand
        sqlCmd.Connection = oCon

        trans = oCon.BeginTransaction
        sqlCmd.Transaction = trans

        ' This value picks which voucher type is renumbered, and it feeds both the SELECT and the
        ' UPDATE.
        eva = "Cash Payment"
        curval = 1

        connetionString = ConfigurationManager.AppSettings("MyConnectionString")
        oCon1 = New SqlConnection(connetionString)
        oCon1.Open()
        ' GROUP BY gives one row per voucher, so the loop below assigns a single new EntryRefno to
        ' all rows of that voucher.
        sqlCmd1 = New SqlCommand("Select date, EntryRefno, tallyguid FROM TransData WHERE VoucherType = '" & eva & "' AND " & _
                                 "CompID = @CompID AND Year =@Year" & _
                                 " GROUP BY date, EntryRefno, tallyguid ORDER BY date, EntryRefno", oCon1)
        sqlCmd1.Parameters.AddWithValue("@CompID", MyCompanyID)
        sqlCmd1.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
        ' Closing this reader also closes oCon1, because of CloseConnection.
        sqlRdr1 = sqlCmd1.ExecuteReader(CommandBehavior.CloseConnection)

        If sqlRdr1.HasRows Then
            While sqlRdr1.Read
                sqlCmd.CommandText = "UPDATE transdata SET entryrefno=" & curval & " WHERE tallyguid=@tallyguid and date=@date" & _
                                     " and entryrefno=@entryrefno and VoucherType = '" & eva & "' AND " & _
                                     "CompID = @CompID AND Year =@Year"
                ' Parameters from the previous group are removed before the same names are bound
                ' again for the current one.
                sqlCmd.Parameters.Clear()
                sqlCmd.Parameters.AddWithValue("@tallyguid", sqlRdr1("tallyguid"))
                sqlCmd.Parameters.AddWithValue("@date", sqlRdr1("date"))
                sqlCmd.Parameters.AddWithValue("@entryrefno", sqlRdr1("entryrefno"))
                sqlCmd.Parameters.AddWithValue("@CompID", MyCompanyID)
                sqlCmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
                sqlCmd.ExecuteNonQuery()
                curval += 1
            End While
        End If

        ' The reader closes before Commit, so the read connection is released before the write
        ' transaction ends.
        sqlRdr1.Close()
        trans.Commit()
        ' Clearing trans keeps errLabel from rolling back an already committed transaction if
        ' closing the connection fails.
        trans = Nothing
        sqlCmd = Nothing
        oCon.Close()
        oCon.Dispose()
        Exit Sub
errLabel:
        ErrForm.LoadSettings("LedgerModule", Err.Source, Err.Erl, Err.Description)
        ErrForm.Show()
        ' Cleanup order: the reader connection is disposed first, then the transaction is rolled
        ' back while oCon is still open, and oCon is disposed last.
        If oCon1 IsNot Nothing Then oCon1.Dispose()
        If trans IsNot Nothing Then trans.Rollback()
        If oCon IsNot Nothing Then oCon.Dispose()
    End Sub
End Module
