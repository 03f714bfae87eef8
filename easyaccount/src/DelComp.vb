' Deletes records from SQL Server for a chosen company, either the data of one financial year or
' the whole company. First LoadCompanies fills ComboBoxEdit1 from compmast, optionally including
' hidden companies. Picking a company sets SelectedCompID and makes SelectCompYears fill both year
' lists from finyear. RadioGroup1 picks the mode, and the text typed into TextEdit1 is encoded and
' matched against usermast for the current user. Only a match enables SimpleButton1, whose click
' runs the mode's DELETE statements in one transaction and then rebuilds the form through
' ToolStripButton1. SelectedCompID and IsVisible are the state shared across these steps, and
' ToolStripButton1 and PanelControl1 reset both.
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors

Partial Public Class DelComp
    ''' <summary>
    ''' Holds the company id taken from the selected LedList item in ComboBoxEdit1; it is
    ''' concatenated into the year query and into every delete statement. It starts at 0 and goes
    ''' back to 0 after each reset or visibility toggle.
    ''' </summary>
    Private SelectedCompID As Integer = 0
    ''' <summary>
    ''' When False, LoadCompanies lists only companies whose isvisible column is 'True'.
    ''' PanelControl1 flips it and ToolStripButton1 sets it back to False, and each is followed by a
    ''' reload of the company list.
    ''' </summary>
    Private IsVisible As Boolean = False

    ''' <summary>
    ''' Tab becomes Keys.None before the base call, so the form skips its default Tab focus move and
    ''' moving between fields is left to the KeyDown handlers. Escape asks for confirmation and, on
    ''' Yes, disposes the form and calls MemoryManagement.FlushMemory. On No nothing else happens,
    ''' and the key still goes on to the base handler.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Tab Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            ' XtraMessageBox.Show returns a DialogResult, and storing it as MsgBoxResult works
            ' because both enums give Yes the same value, 6.
            Dim msg As MsgBoxResult = XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msg = MsgBoxResult.Yes Then
                Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Closing the form by any route runs the same dispose-and-flush cleanup as the Escape key,
    ''' ToolStripButton2 and the Exit menu item.
    ''' </summary>
    Private Sub DelComp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Fills the company list as soon as the form loads, with IsVisible still at its default of
    ''' False, so hidden companies stay out until PanelControl1 is clicked.
    ''' </summary>
    Private Sub DelComp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadCompanies()
    End Sub

    ''' <summary>
    ''' ToolStripButton2 and the Exit menu item close the form at once, without the confirmation
    ''' that Escape asks for.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Returns the form to its designer state: every child control is disposed, InitializeComponent
    ''' recreates them, and the company list is filled again. SimpleButton1_Click calls this through
    ''' PerformClick after a successful delete, so the user starts again with no company selected.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        ' The loop always disposes index 0 because disposing a control removes it from its
        ' parent's Controls, which shifts the rest down. Clear then empties anything left.
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' Set back to False before LoadCompanies, so the rebuilt list again shows only visible
        ' companies, as on the first load.
        IsVisible = False
        LoadCompanies()
        ' Cleared after the reload, so until ComboBoxEdit1's selection changes again, every query
        ' would use compid 0.
        SelectedCompID = 0
        ComboBoxEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds ComboBoxEdit1's items from compmast, one LedList per row holding the company name
    ''' and compid. Rows come in whatever order SQL Server returns, since the query has no ORDER BY.
    ''' The items are cleared first, so repeated calls after a toggle or reset never duplicate
    ''' entries, and with no matching rows the list simply stays empty.
    ''' </summary>
    Private Sub LoadCompanies()
        ComboBoxEdit1.Properties.Items.Clear()
        ' The connection string is read from the MyConnectionString app setting on every call, the
        ' same key every query on this form uses.
        Dim MyConnStr As String = ConfigurationManager.AppSettings.Item("MyConnectionString")

        Using sqlConn As SqlConnection = New SqlConnection(MyConnStr)
            sqlConn.Open()
            Dim sqlComm As SqlCommand
            Dim sqlDR As SqlDataReader

            ' The choice is only between two fixed query texts, so nothing typed by the user
            ' enters this statement.
            Dim strSQL As String = ""
            ' IsVisible True lists every company, including ones whose isvisible flag is not
            ' 'True'. False lists only those flagged 'True'.
            If IsVisible = True Then
                strSQL = "SELECT compname, compid FROM compmast"
            Else
                strSQL = "SELECT compname, compid FROM compmast WHERE isvisible='True'"
            End If
            sqlComm = New SqlCommand(strSQL, sqlConn)
            ' CloseConnection ties the connection's lifetime to the reader. The reader is not
            ' closed explicitly, and the Using block disposes the connection when the loop ends.
            sqlDR = sqlComm.ExecuteReader(CommandBehavior.CloseConnection)
            With sqlDR
                ' When HasRows is False the list stays empty; the While loop would do nothing
                ' either, so this check only skips it.
                If .HasRows Then
                    While .Read
                        ' The LedList keeps the display name and compid together, and
                        ' ComboBoxEdit1_SelectedIndexChanged reads the id back through ItemData.
                        ' CStr and CInt raise an exception for a NULL column value.
                        ComboBoxEdit1.Properties.Items.Add(New LedList(CStr(sqlDR("compname")), CInt(sqlDR("compid"))))
                    End While
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Enter or Tab in the company box moves on to the mode choice in RadioGroup1.
    ''' </summary>
    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            RadioGroup1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever the company selection changes. A negative index means nothing is selected, for
    ''' example once the items have been cleared, so the handler stops before it indexes the list.
    ''' Otherwise it stores the company's id and refills both year lists for that company.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        ' The cast relies on Items holding only LedList objects, which is all LoadCompanies adds.
        Dim LedList As LedList = CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        SelectedCompID = LedList.ItemData
        SelectCompYears()
    End Sub

    ''' <summary>
    ''' Refills ComboBoxEdit2 and ComboBoxEdit3 with the same finyear years for SelectedCompID. Both
    ''' are cleared first, so no years from the previous company remain. ComboBoxEdit2 supplies the
    ''' year for mode 0 and ComboBoxEdit3 for mode 1 in SimpleButton1_Click.
    ''' </summary>
    Private Sub SelectCompYears()
        ComboBoxEdit2.Properties.Items.Clear()
        ComboBoxEdit3.Properties.Items.Clear()
        Dim MyConnStr As String = ConfigurationManager.AppSettings.Item("MyConnectionString")

        Using sqlConn As SqlConnection = New SqlConnection(MyConnStr)
            sqlConn.Open()
            Dim sqlComm As SqlCommand
            Dim sqlDR As SqlDataReader

            ' SelectedCompID is an Integer, so with id 7 the text becomes "SELECT year FROM
            ' finyear WHERE compid=7".
            sqlComm = New SqlCommand("SELECT year FROM finyear WHERE compid=" & SelectedCompID, sqlConn)
            sqlDR = sqlComm.ExecuteReader(CommandBehavior.CloseConnection)
            With sqlDR
                If .HasRows Then
                    While .Read
                        ' Each raw year value is added as an item; the displayed text is what
                        ' SimpleButton1_Click later sends as @year.
                        ComboBoxEdit2.Properties.Items.Add(sqlDR("year"))
                        ComboBoxEdit3.Properties.Items.Add(sqlDR("year"))
                    End While
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Routes focus by deletion mode. Index 0 goes to the first year list, index 1 to the second,
    ''' and index 2, the whole company, straight to the password box because it needs no year. Any
    ''' other index, including -1 when nothing is chosen, leaves focus where it is.
    ''' </summary>
    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If RadioGroup1.SelectedIndex = 0 Then
                ComboBoxEdit2.Focus()
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                ComboBoxEdit3.Focus()
            ElseIf RadioGroup1.SelectedIndex = 2 Then
                TextEdit1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a year is picked for mode 0, Enter or Tab moves on to the password box.
    ''' </summary>
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns the binary digits of a character's code, most significant first. Repeated division
    ''' by 2 collects the remainders lowest bit first in S, so the string is reversed at the end.
    ''' Example: '6' has code 54, the remainders 0,1,1,0,1,1 give S = "011011", and reversing gives
    ''' "110110". A character with code 0 skips the loop.
    ''' </summary>
    Private Function CBin(ByVal Ch As Char) As String
        Dim i As Integer
        Dim Z As Integer = 0
        Dim S As String = ""
        Dim BinOnly As String
        Dim str As Char()

        ' Convert.ToInt32 on a Char gives its UTF-16 code unit, and the loop works on that number.
        i = Convert.ToInt32(Ch)
        Do While i > 0
            Z = (i Mod 2)
            S += Z.ToString
            ' Integer division: Z holds the remainder just appended and i the quotient still to
            ' convert.
            i \= 2

        Loop

        str = S.ToCharArray()

        ' The remainders came out lowest bit first, so reversing the array puts the highest bit
        ' first.
        Array.Reverse(str)
        BinOnly = New String(str)
        Return BinOnly
    End Function

    ''' <summary>
    ''' Deletes data for SelectedCompID according to RadioGroup1. Index 0 removes one year,
    ''' including its finyear row and its year-level masters. Index 1 clears that year's
    ''' transactions but keeps the finyear, budgetmast, calendarmast, itemmasteryear and
    ''' ledgermastyear rows. Index 2 removes every row for the company and finally its compmast row.
    ''' All statements share one SqlCommand bound to one transaction, so either the whole mode
    ''' commits or the first error jumps to L0 and rolls everything back. Any other index runs no
    ''' statement and commits an empty transaction.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Disabled first so it cannot be clicked again during the run; the rights and demo exits
        ' below also leave it disabled. Of the lines here, only a password match in
        ' TextEdit1_KeyDown sets it back to enabled, so each delete needs the password entered
        ' again.
        SimpleButton1.Enabled = False
        ' Deleting command
        On Error GoTo L0
        ' Rights are looked up by the form's Name and the "RDelete" key. Without that right the
        ' method ends before any connection is opened.
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If

        Dim MyConnStr As String = ConfigurationManager.AppSettings.Item("MyConnectionString")

        ' The connection is not in a Using block: it is closed and disposed explicitly on success
        ' and disposed in the L0 handler on error.
        Dim sqlConn As New SqlConnection(MyConnStr)
        sqlConn.Open()
        ' One command object is reused for every statement. Its Parameters, holding @year, and its
        ' Transaction stay set while only CommandText changes.
        Dim sqlComm As New SqlCommand
        sqlComm.Connection = sqlConn
        ' start a local transaction
        Dim sqlTran As SqlTransaction = sqlConn.BeginTransaction()
        ' Assign transaction object for a pending local transaction
        sqlComm.Transaction = sqlTran

        ' Demo mode stops after the transaction has begun but before any statement runs, so
        ' nothing is deleted.
        If GeneralSetting.IsDemo = True Then
            Exit Sub
        End If

        ' The year is sent as a parameter: mode 1 reads ComboBoxEdit3 and every other mode reads
        ' ComboBoxEdit2. Mode 2's statements never reference @year, so there the value is attached
        ' but unused. Example: with RadioGroup1 at index 1, every "year=@year" test compares
        ' against ComboBoxEdit3's text.
        sqlComm.Parameters.AddWithValue("@year", If(RadioGroup1.SelectedIndex = 1, ComboBoxEdit3.Text, ComboBoxEdit2.Text))

        ' Statements run in the order written. In each group the sub, detail and bills rows mostly
        ' come before the main rows they belong to, and the join-based deletes below need their
        ' parent rows still present.
        If RadioGroup1.SelectedIndex = 0 Then

            ' Each year-mode statement filters on compid and year. With SelectedCompID 7 this one
            ' becomes "DELETE FROM attendance WHERE compid=7 and year=@year".
            sqlComm.CommandText = "DELETE FROM attendance WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM budgetsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            ' budgetmast is removed here and in mode 2, and calendarmast only here; mode 1 keeps
            ' both.
            sqlComm.CommandText = "DELETE FROM budgetmast WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM calendarmast WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM callReport WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM callsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM callmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsubmitbills WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsubmitmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsubmitsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimdelivery WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimreceive WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimbills WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM chequeprint WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            ' CustReceiptSub rows are found through their CustReceipt parent by ReceiptID,
            ' filtering on the parent's compid and year. This must run before custreceipt is
            ' emptied by the next statement, or the join would find no parents and the sub rows
            ' would remain.
            sqlComm.CommandText = "DELETE FROM CustReceiptSub FROM CustReceiptSub INNER JOIN CustReceipt ON CustReceiptSub.ReceiptID = CustReceipt.ReceiptID WHERE CustReceipt.compid=" & SelectedCompID & " and CustReceipt.year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM custreceipt WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM dailyusage WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM dailypro WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM eventtable WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM exptrans WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            ' Removing the finyear row takes the year out of ComboBoxEdit2 and ComboBoxEdit3 the
            ' next time SelectCompYears runs. Mode 1 skips this statement, so there the year stays
            ' selectable.
            sqlComm.CommandText = "DELETE FROM finyear WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM Gtranssub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM gtransmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemgodstock WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemmastersub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemmasteryear WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemtrans WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemstocktrans WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobbillsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobbilldetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobbillmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobcardsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobcardmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobindcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobindcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM joboutdcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM joboutdcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM kitpromain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM kitprosub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM payslip WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturnbills WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturndetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturnsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturnmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purbilldetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purbillsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purbillmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purdcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purdcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purorderdetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purordersub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purordermain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM rentaldetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM rentalsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM rentalmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturnbills WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturndetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturnsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturnmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbilldetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbillextra WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbillsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbillmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesdcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesdcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesorderdetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesordersub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesordermain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesprosub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesprodetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salespromain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreptour WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salstatement1 WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractdetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractmonths WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subbilldetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subbillsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subbillmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM suboutdcParty WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM suboutdcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM suboutdcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subpayment WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subindcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subindcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subordersub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subordermain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            ' Same pattern as CustReceiptSub: the sub rows are reached through SupplierPayment by
            ' PaymentID, so they must go before supplierpayment itself.
            sqlComm.CommandText = "DELETE FROM SupplierPaymentSub FROM SupplierPaymentSub INNER JOIN SupplierPayment ON SupplierPaymentSub.PaymentID = SupplierPayment.PaymentID WHERE SupplierPayment.compid=" & SelectedCompID & " and SupplierPayment.year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM supplierpayment WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM transdatasub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM transdata WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemmastersub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemstocktrans WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemmasteryear WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            ' ledgermastyear rows for a single year are removed only in this mode; mode 2 removes
            ' them for all years.
            sqlComm.CommandText = "DELETE FROM ledgermastyear WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM empdebit WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM emppermission WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            ' Leave rows are tied to the company through the employee. LeaveApplySub joins
            ' LeaveApply by LeaveAppLID, and LeaveApply joins EmpMaster by EmpID, filtering on
            ' EmpMaster.CompID and LeaveApply.Year. It runs before the leaveapply delete, whose
            ' rows this join depends on.
            sqlComm.CommandText = "DELETE FROM LeaveApplySub FROM LeaveApplySub INNER JOIN LeaveApply ON LeaveApplySub.LeaveAppLID = LeaveApply.LeaveAppLID INNER JOIN EmpMaster ON LeaveApply.EmpID = EmpMaster.EmpID WHERE EmpMaster.CompID = " & SelectedCompID & " and LeaveApply.Year =@year"
            sqlComm.ExecuteNonQuery()
            ' leaveapply is likewise matched to the company through EmpMaster, not through a
            ' compid on its own row.
            sqlComm.CommandText = "DELETE FROM leaveapply FROM leaveapply INNER JOIN EmpMaster ON leaveapply.EmpID = EmpMaster.EmpID WHERE EmpMaster.CompID = " & SelectedCompID & " and leaveapply.year=@year"
            sqlComm.ExecuteNonQuery()

        ElseIf RadioGroup1.SelectedIndex = 1 Then

            ' Mode 1 runs the mode 0 list minus budgetmast, calendarmast, finyear, itemmasteryear
            ' and ledgermastyear. The year and those year-level rows remain while its transaction
            ' tables are cleared.
            sqlComm.CommandText = "DELETE FROM attendance WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM budgetsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM callReport WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM callsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM callmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsubmitbills WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsubmitmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsubmitsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimdelivery WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimreceive WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimbills WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM chequeprint WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            ' The same join dependency as in mode 0: CustReceiptSub must go before custreceipt.
            sqlComm.CommandText = "DELETE FROM CustReceiptSub FROM CustReceiptSub INNER JOIN CustReceipt ON CustReceiptSub.ReceiptID = CustReceipt.ReceiptID WHERE CustReceipt.compid=" & SelectedCompID & " and CustReceipt.year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM custreceipt WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM dailyusage WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM dailypro WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM eventtable WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM exptrans WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM Gtranssub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM gtransmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemgodstock WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemmastersub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemtrans WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemstocktrans WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobbillsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobbilldetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobbillmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobcardsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobcardmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobindcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobindcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM joboutdcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM joboutdcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM kitpromain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM kitprosub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM payslip WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturnbills WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturndetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturnsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturnmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purbilldetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purbillsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purbillmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purdcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purdcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purorderdetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purordersub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purordermain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM rentaldetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM rentalsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM rentalmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturnbills WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturndetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturnsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturnmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbilldetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbillextra WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbillsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbillmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesdcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesdcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesorderdetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesordersub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesordermain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesprosub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesprodetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salespromain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreptour WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salstatement1 WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractdetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractmonths WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subbilldetail WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subbillsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subbillmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM suboutdcParty WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM suboutdcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM suboutdcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subpayment WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subindcsub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subindcmain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subordersub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subordermain WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            ' The SupplierPaymentSub rows are reached through the join, so this must run before
            ' the supplierpayment delete.
            sqlComm.CommandText = "DELETE FROM SupplierPaymentSub FROM SupplierPaymentSub INNER JOIN SupplierPayment ON SupplierPaymentSub.PaymentID = SupplierPayment.PaymentID WHERE SupplierPayment.compid=" & SelectedCompID & " and SupplierPayment.year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM supplierpayment WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM transdatasub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM transdata WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemmastersub WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemstocktrans WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM empdebit WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM emppermission WHERE compid=" & SelectedCompID & " and year=@year"
            sqlComm.ExecuteNonQuery()
            ' The same employee-based leave joins as in mode 0, again ahead of the leaveapply
            ' delete.
            sqlComm.CommandText = "DELETE FROM LeaveApplySub FROM LeaveApplySub INNER JOIN LeaveApply ON LeaveApplySub.LeaveAppLID = LeaveApply.LeaveAppLID INNER JOIN EmpMaster ON LeaveApply.EmpID = EmpMaster.EmpID WHERE EmpMaster.CompID = " & SelectedCompID & " and LeaveApply.Year =@year"
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM leaveapply FROM leaveapply INNER JOIN EmpMaster ON leaveapply.EmpID = EmpMaster.EmpID WHERE EmpMaster.CompID = " & SelectedCompID & " and leaveapply.year=@year"
            sqlComm.ExecuteNonQuery()

        ElseIf RadioGroup1.SelectedIndex = 2 Then

            ' Mode 2 has no year filter, so every statement removes the company's rows across all
            ' years.
            sqlComm.CommandText = "DELETE FROM budgetsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM budgetmast WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM callReport WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM callsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM callmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimdelivery WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimreceive WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsubmitbills WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsubmitsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsubmitmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimbills WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM claimmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM chequeprint WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            ' Unlike the year modes, custreceiptsub and supplierpaymentsub are filtered here by
            ' their own compid column rather than through a join on the parent.
            sqlComm.CommandText = "DELETE FROM custreceiptsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM custreceipt WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM dailypro WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM dailyusage WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM eventtable WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM exptrans WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            ' finyear rows for every year go here, so the company has no years left even before
            ' compmast is removed.
            sqlComm.CommandText = "DELETE FROM finyear WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM gtranssub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM gtransmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemtrans WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobbillsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobbilldetail WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobbillmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobcardsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobcardmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobindcsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM jobindcmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM joboutdcsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM joboutdcmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM kitprosub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM kitpromain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            ' kitmaster, pricelist, purpricegroup and salespricegroup are cleared only in this
            ' mode.
            sqlComm.CommandText = "DELETE FROM kitmaster WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM pricelist WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM payslip WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturnbills WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturndetail WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturnsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purreturnmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purbilldetail WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purbillsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purbillmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purdcsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purdcmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purorderdetail WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purordersub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purordermain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM purpricegroup WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM rentalsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM rentaldetail WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM rentalmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturnbills WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturndetail WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturnsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreturnmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbilldetail WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbillextra WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbillsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesbillmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesdcsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesdcmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesorderdetail WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesordersub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesordermain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salespricegroup WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesprosub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesprodetail WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salespromain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salesreptour WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM salstatement1 WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractdetail WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractmonths WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM sercontractmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subbilldetail WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subbillsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subbillmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM suboutdcPArty WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM suboutdcsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM suboutdcmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subpayment WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subindcsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subindcmain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subordersub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM subordermain WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM supplierpaymentsub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM supplierpayment WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM transdatasub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM chequeprint WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM transdata WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            ' The item-level masters itemexcise, vtypeitems, godownmast and itemmaster are deleted
            ' only in this mode, after the transaction tables above.
            sqlComm.CommandText = "DELETE FROM itemexcise WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemmastersub WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemstocktrans WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemmasteryear WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemgodstock WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM vtypeitems WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM vtypeitems WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM godownmast WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM itemmaster WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM ledgerbank WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM ledgermastyear WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            ' The rows in empdebit, emppermission, leaveapplysub, leaveapply and prlateentry are
            ' matched by EmpID against EmpMaster.CompID. These joins must run before empmaster is
            ' emptied further down; after that no EmpMaster row would match and those rows would
            ' remain.
            sqlComm.CommandText = "DELETE FROM empdebit FROM empdebit INNER JOIN EmpMaster ON EmpDebit.EmpID = EmpMaster.EmpID WHERE EmpMaster.CompID = " & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM emppermission FROM emppermission INNER JOIN EmpMaster ON emppermission.EmpID = EmpMaster.EmpID WHERE EmpMaster.CompID = " & SelectedCompID
            sqlComm.ExecuteNonQuery()
            ' Here leaveapplysub is joined to EmpMaster directly by its own EmpID, not through
            ' LeaveApply as in the year modes.
            sqlComm.CommandText = "DELETE FROM leaveapplysub FROM leaveapplysub INNER JOIN EmpMaster ON leaveapplysub.EmpID = EmpMaster.EmpID WHERE EmpMaster.CompID = " & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM leaveapply FROM leaveapply INNER JOIN EmpMaster ON leaveapply.EmpID = EmpMaster.EmpID WHERE EmpMaster.CompID = " & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM prlateentry FROM prlateentry INNER JOIN EmpMaster ON prlateentry.EmpID = EmpMaster.EmpID WHERE EmpMaster.CompID = " & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM attendance WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM costcentmast WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            ' empmaster is emptied only after all of the EmpMaster joins above have run.
            sqlComm.CommandText = "DELETE FROM empmaster WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM partymast WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM ledgerbank WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM ledgermast WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM grpmast WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            sqlComm.CommandText = "DELETE FROM costcentmast WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()
            ' The compmast row goes last, after every table filtered by the company id. Once this
            ' is committed, LoadCompanies no longer lists the company.
            sqlComm.CommandText = "DELETE FROM compmast WHERE compid=" & SelectedCompID
            sqlComm.ExecuteNonQuery()

        End If
        ' Commit is reached only if no statement raised an error, since any error jumps to L0
        ' before this line.
        sqlTran.Commit()
        ' The success message names the company and, for the year modes, the text of the same
        ' combo that supplied @year. An index outside 0 to 2 shows no message.
        If RadioGroup1.SelectedIndex = 0 Then MsgBox(ComboBoxEdit1.Text & " - " & ComboBoxEdit2.Text & " DELETED SUCCESSFULLY..!!", , "DELETED..!!")
        If RadioGroup1.SelectedIndex = 1 Then MsgBox(ComboBoxEdit1.Text & " - " & ComboBoxEdit3.Text & " DELETED SUCCESSFULLY..!!", , "DELETED..!!")
        If RadioGroup1.SelectedIndex = 2 Then MsgBox(ComboBoxEdit1.Text & " COMPANY DELETED SUCCESSFULLY..!!", , "DELETED..!!")
        ' Cleanup is explicit because the connection and command are not in Using blocks.
        sqlTran = Nothing
        sqlComm = Nothing
        sqlConn.Close()
        sqlConn.Dispose()
        ' Rebuilds the form through ToolStripButton1's handler, which reloads the company list so
        ' a deleted company disappears from it.
        ToolStripButton1.PerformClick()
        ' Keeps the success path from falling through into the error handler below.
        Exit Sub
' Target of On Error GoTo L0: any failure after that statement, whether opening the connection,
' setting up the parameter or running a DELETE, lands here. The transaction, if begun, is rolled
' back so none of this run's deletes persist, the connection is disposed, and the error number and
' description are shown.
L0:
        ' roll back the pending local transaction
        If sqlTran IsNot Nothing Then sqlTran.Rollback()
        If sqlConn IsNot Nothing Then sqlConn.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    ''' <summary>
    ''' Enter or Tab in the password box encodes the typed text and checks it against usermast for
    ''' GeneralSetting.MyUserName. A match enables and focuses SimpleButton1; otherwise the button
    ''' stays disabled and a message is shown.
    ''' </summary>
    Private Sub TextEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            Dim MyNewChar As String = ""
            Dim MyNewStr As String = ""
            Dim i As Byte
            Dim K As Integer = 1
            ' Each pass takes the i-th character of the trimmed text, as the last character of its
            ' first i characters, and adds the 1-based position i to that character's code.
            For i = K To Len(Trim(TextEdit1.Text))
                MyNewChar = Strings.Left(Trim(TextEdit1.Text), i)
                ' The Integer sum is stored in a String, so MyNewChar becomes its decimal text;
                ' for "A" at position 1 that is 65 + 1 = 66, giving "66".
                MyNewChar = Asc(Strings.Right(MyNewChar, 1)) + i
                ' CChar keeps only the first character of that text, here '6', and CBin turns its
                ' code 54 into "110110", so "A" encodes to "110110". For "AB", 'B' gives 66 + 2 =
                ' 68, again '6', so the result is "110110110110".
                MyNewChar = CBin(CChar(MyNewChar)) 'To convert base 10 to base 2 binary
                MyNewStr = MyNewStr + MyNewChar
            Next

            ' Database connection part
            Dim sqlConn As New SqlConnection(ConfigurationManager.AppSettings.Item("MyConnectionString"))
            Dim sqlComm As SqlCommand
            Dim sqlDR As SqlDataReader

            sqlConn.Open()
            ' The encoded string is matched in SQL as @pass together with the current user's name,
            ' and any returned row counts as a valid password.
            sqlComm = New SqlCommand("SELECT pass FROM usermast WHERE username=@username AND pass=@pass", sqlConn)
            sqlComm.Parameters.AddWithValue("@username", GeneralSetting.MyUserName)
            sqlComm.Parameters.AddWithValue("@pass", MyNewStr)
            sqlDR = sqlComm.ExecuteReader()
            If sqlDR.HasRows Then
                ' The row's content is never used; only whether a row exists matters.
                sqlDR.Read()
                sqlDR.Close()
                sqlConn.Close()
                SimpleButton1.Enabled = True
                SimpleButton1.Focus()
            Else
                sqlDR.Close()
                sqlConn.Close()
                SimpleButton1.Enabled = False
                ' CurBalance.msg shows the wrong-password message, and SimpleButton1 stays
                ' disabled until a later attempt matches.
                CurBalance.msg("YOU DIDN'T PROVIDE A VALID PASSWORD..!!", "WRONG PASSWORD..!!")
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Left empty because the year chosen in ComboBoxEdit2 is read as text only when the delete
    ''' runs.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Left empty because the mode is read from RadioGroup1.SelectedIndex in its key handler and
    ''' again in SimpleButton1_Click.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Mirrors ComboBoxEdit2_KeyDown for the mode 1 year list.
    ''' </summary>
    Private Sub ComboBoxEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Picking a year in ComboBoxEdit3 re-reads the company from ComboBoxEdit1 and refills the
    ''' years only if its id differs from SelectedCompID. The comparison matters because
    ''' SelectCompYears clears ComboBoxEdit3's own items, so refilling on every pick would empty the
    ''' list just chosen from.
    ''' </summary>
    Private Sub ComboBoxEdit3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Dim LedList As LedList = CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList)
        If SelectedCompID <> LedList.ItemData Then
            SelectedCompID = LedList.ItemData
            SelectCompYears()
        End If
    End Sub

    ''' <summary>
    ''' Toggles between listing all companies and only visible ones, then reloads the list.
    ''' SelectedCompID is reset so that an id from the previous list is not carried into a later
    ''' delete.
    ''' </summary>
    Private Sub PanelControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelControl1.Click
        If IsVisible = False Then
            IsVisible = True
        Else
            IsVisible = False
        End If
        LoadCompanies()
        SelectedCompID = 0
        ComboBoxEdit1.Focus()

    End Sub
End Class
