' Loads every ledger's opening balance and Dr or Cr side for the current company and account year
' into a grid, shows the Dr and Cr totals with their difference, and saves edited values back. The
' load handler calls LoadOpenings, which fills each grid row with name, formatted balance, side
' and ledger ID. That positional order must match the LedgerNameCol, OpBalanceCol, DrCrCol and
' LedgerIDCol names the save handler reads. Saving checks the modify right, validates all rows,
' updates them in one transaction, then reloads.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class LedgerOpenChange

    Private Sub LedgerOpenChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Ledger Opening Entry")
        LoadOpenings()
    End Sub

    Private Sub LoadOpenings()
        Dim DrTot As Decimal = 0, CrTot As Decimal = 0
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT LedgerMast.LedgerID, LedgerMast.LedgerName, LedgerMastYear.OpBalance, LedgerMastYear.DrCr FROM LedgerMast INNER JOIN LedgerMastYear ON LedgerMast.LedgerID = LedgerMastYear.LedgerID WHERE LedgerMast.CompID=@CompID AND LedgerMastYear.Year=@Year ORDER BY LedgerMast.LedgerName", Con)
            Cmd.Parameters.AddWithValue("@CompID", MyCompanyID)
            Cmd.Parameters.AddWithValue("@Year", If(CurAcYear, ""))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    DataGridView1.Rows.Add(Rdr("LedgerName"), Format(Rdr("OpBalance"), CSGenDecNos), Trim(Rdr("DrCr")), Rdr("LedgerID"))
                    ' Any side other than "Dr" is added to CrTot, so a blank side counts as Cr.
                    If Trim(Rdr("DrCr")) = "Dr" Then DrTot += Rdr("OpBalance") Else CrTot += Rdr("OpBalance")
                End While
            End Using
        End Using
        ' Math.Abs hides which side is larger: Dr 300 and Cr 500 show Difference 200, the same as
        ' Dr 500 and Cr 300.
        Label1.Text = "Dr : " & Format(DrTot, CSGenDecNos) & "   Cr : " & Format(CrTot, CSGenDecNos) & "   Difference : " & Format(Math.Abs(DrTot - CrTot), CSGenDecNos)
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        For Each Row As DataGridViewRow In DataGridView1.Rows
            ' Every row is checked before any write, so one bad row saves nothing. Negative
            ' amounts are rejected and zero is accepted.
            If Not IsNumeric(Row.Cells("OpBalanceCol").Value) OrElse Val(Row.Cells("OpBalanceCol").Value) < 0 Then
                MsgBox("Please Type OPENING BALANCE for " & Row.Cells("LedgerNameCol").Value & "..!!", MsgBoxStyle.Information, "OPENING BALANCE..?!")
                DataGridView1.CurrentCell = Row.Cells("OpBalanceCol")
                Exit Sub
            End If
        Next
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' If any update throws, Commit is never reached and the connection is disposed with
            ' the transaction open, so the earlier updates in this loop are rolled back.
            Dim Tran As SqlTransaction = Con.BeginTransaction()
            Dim Cmd As New SqlCommand("UPDATE ledgermastyear SET ismodified='True', opbalance=@opbalance, drcr=@drcr WHERE ledgerid=@ledgerid and compid=@compid and year=@year", Con, Tran)
            For Each Row As DataGridViewRow In DataGridView1.Rows
                ' The one command is reused for every row, so its parameters are cleared and added
                ' again each time.
                Cmd.Parameters.Clear()
                Cmd.Parameters.AddWithValue("@opbalance", CDec(Row.Cells("OpBalanceCol").Value))
                ' Appending "" turns an empty cell's Nothing into an empty string.
                Cmd.Parameters.AddWithValue("@drcr", Row.Cells("DrCrCol").Value & "")
                Cmd.Parameters.AddWithValue("@ledgerid", Row.Cells("LedgerIDCol").Value)
                Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
                Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                Cmd.ExecuteNonQuery()
            Next
            Tran.Commit()
        End Using
        MsgBox("Saved Successfully..!!")
        ' Reloading recomputes the totals label from the saved values.
        LoadOpenings()
    End Sub

End Class
