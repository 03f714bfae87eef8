' Maintains the grpmast account-group hierarchy for the current company. The hierarchy has four
' levels: primary group ("Balance Sheet" or "Profit & Loss Account"), sub-primary, subgroup and
' group name. TreeLoad1 draws the whole hierarchy in a tree, and picking a node fills the radio
' group and three combo boxes. The combo boxes are also chained, so each selection reloads the
' next level's list from the database. Save either updates the active flag of an existing
' non-reserved group or inserts a new group carrying tax flags that TaxSetting copies from a row
' in the same subgroup; delete removes a non-reserved group, and both run inside a transaction.
' After either one, the New button rebuilds the controls, resets the shared tax flags and modkey,
' and reloads the tree.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Configuration
Imports System.ComponentModel

''' <summary>
''' The levels map onto the UI as RadioGroup1 (primary), ComboBoxEdit1 (sub-primary), ComboBoxEdit2
''' (subgroup) and ComboBoxEdit3 (group name). The literals "Balance Sheet" and "Profit &amp; Loss
''' Account" are stored in primarygrp and compared against tree node text, so every copy of them
''' must stay spelled identically.
''' </summary>
Public Class MastGroup

    ''' <summary>
    ''' These tax flags are written into the tax columns of a newly inserted group. TaxSetting fills
    ''' them from an existing row of the same subgroup and LoadSettings clears them; they stay as
    ''' they are when that subgroup has no rows yet.
    ''' </summary>
    Dim VATReturnBool As Boolean
    Dim SVATBool As Boolean
    Dim PVATBool As Boolean
    Dim CSTBool As Boolean
    Dim STBool As Boolean
    Dim TDSBool As Boolean
    Dim TCSBool As Boolean
    Dim ExciseBool As Boolean
    Dim FBTBool As Boolean
    Dim DepriBool As Boolean

    ''' <summary>
    ''' Resets per-entry state: all ten tax flags go back to False and modkey to 1, so the next save
    ''' treats the name as new until the group-name lookup finds it.
    ''' </summary>
    Private Sub LoadSettings()
        VATReturnBool = False
        SVATBool = False
        PVATBool = False
        CSTBool = False
        STBool = False
        TDSBool = False
        TCSBool = False
        ExciseBool = False
        FBTBool = False
        DepriBool = False
        modkey = 1
    End Sub

    ''' <summary>
    ''' Rebuilds the sub-primary list every time the box gains focus, so it always matches the
    ''' current primary choice; when neither radio option is selected the list is left untouched.
    ''' Setting SelectedIndex to 0 raises SelectedIndexChanged, which reloads the subgroup list
    ''' through Combo2Focus.
    ''' </summary>
    Private Sub ComboBoxEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.GotFocus
        'For Balance Sheet
        If RadioGroup1.SelectedIndex = 0 Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add("Liabilities")
                .Properties.Items.Add("Assets")
                .SelectedIndex = 0
            End With
            'For Profit & Loss Account
        ElseIf RadioGroup1.SelectedIndex = 1 Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add("Profit & Loss Income Account")
                .Properties.Items.Add("Profit & Loss Expense Account")
                .SelectedIndex = 0
            End With
        End If
        ' Opens the drop-down at once so the user picks one of the two fixed entries.
        Me.ComboBoxEdit1.ShowPopup()
    End Sub

    ''' <summary>
    ''' Entry mode read by TaxSetting. A value of 1 means the typed group name was not found; 2
    ''' means ComboBoxEdit3_KeyDown found an existing row. Tax flags are copied only in mode 1.
    ''' </summary>
    Dim modkey As Byte = 1
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Closing disposes the form directly and then calls MemoryManagement.FlushMemory, the same
    ''' pair used by the close button and by Escape.
    ''' </summary>
    Private Sub MastGroup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' The tree is built first, then focus goes to the primary-group choice, where keyboard entry
    ''' starts.
    ''' </summary>
    Private Sub MastGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TreeLoad1()
        RadioGroup1.Focus()
    End Sub


    ''' <summary>
    ''' Fills TreeView1 with a root "Accounts" node and four nested levels by running one query per
    ''' level inside the reader of the level above. Counters a, c and b hold the index of the
    ''' current primary, sub-primary and subgroup node, because each child is appended at the end of
    ''' its parent's Nodes collection. For example, the second primary row has a = 1, and its third
    ''' sub-primary sits at Nodes(0).Nodes(1).Nodes(2).
    ''' </summary>
    Private Sub TreeLoad1()
        Dim a As Byte = 0
        Dim b As Byte
        Dim c As Byte = 0

        b = 0
        Me.TreeView1.Nodes.Clear()
        ' BeginUpdate suppresses repainting while nodes are added. EndUpdate sits after the Try so
        ' the tree does not stay frozen when a query fails.
        Me.TreeView1.BeginUpdate()
        Me.TreeView1.Nodes.Add("Accounts")

        Try
            Dim MyConn As String = ConfigurationManager.AppSettings.Item("MyConnectionString")
            ' GROUP BY with no aggregate returns each distinct primary group once, so each one
            ' becomes a single node. Every query here is limited to the current company through
            ' compid.
            Dim sSQL As String = "SELECT primarygrp FROM grpmast WHERE compid=" & Val(GeneralSetting.MyCompanyID) & " group by primarygrp"
            Using MyConnection As New SqlClient.SqlConnection(MyConn)
                MyConnection.Open()
                Dim cmNew As New SqlClient.SqlCommand(sSQL, MyConnection)
                ' The inner commands open readers while this one is still open on the same
                ' connection, which SqlClient allows only when the connection string enables
                ' multiple active result sets.
                Using rsNew As SqlClient.SqlDataReader = cmNew.ExecuteReader()
                    While rsNew.Read()
                        TreeView1.Nodes(0).Nodes.Add(rsNew.Item("primarygrp"))

                        ' Descending order puts "Liabilities" before "Assets", and "Profit & Loss
                        ' Income Account" before "Profit & Loss Expense Account".
                        Dim pSQL As String = "SELECT subprimary FROM grpmast WHERE primarygrp=@primarygrp and compid=" & Val(GeneralSetting.MyCompanyID) & " group by subprimary ORDER BY SubPrimary DESC"
                        Dim cmNew2 As New SqlClient.SqlCommand(pSQL, MyConnection)
                        cmNew2.Parameters.AddWithValue("@primarygrp", rsNew.Item("primarygrp"))
                        Using rsNew2 As SqlDataReader = cmNew2.ExecuteReader()
                            While rsNew2.Read()
                                TreeView1.Nodes(0).Nodes(a).Nodes.Add(rsNew2.Item("subprimary"))

                                Dim strSQL As String = "SELECT subgroup FROM grpmast WHERE primarygrp=@primarygrp and subprimary=@subprimary and compid=" & Val(GeneralSetting.MyCompanyID) & " group by subgroup"
                                Dim cmNew1 As New SqlClient.SqlCommand(strSQL, MyConnection)
                                cmNew1.Parameters.AddWithValue("@primarygrp", rsNew.Item("primarygrp"))
                                cmNew1.Parameters.AddWithValue("@subprimary", rsNew2.Item("subprimary"))
                                Using rsNew1 As SqlClient.SqlDataReader = cmNew1.ExecuteReader()
                                    While rsNew1.Read()
                                        TreeView1.Nodes(0).Nodes(a).Nodes(c).Nodes.Add(rsNew1.Item("subgroup"))

                                        Dim GSQL As String = "SELECT groupname FROM grpmast WHERE primarygrp=@primarygrp and subprimary=@subprimary and subgroup=@subgroup and compid=" & Val(GeneralSetting.MyCompanyID) & " order by groupname"
                                        Dim cmNew3 As New SqlClient.SqlCommand(GSQL, MyConnection)
                                        cmNew3.Parameters.AddWithValue("@primarygrp", rsNew.Item("primarygrp"))
                                        cmNew3.Parameters.AddWithValue("@subprimary", rsNew2.Item("subprimary"))
                                        cmNew3.Parameters.AddWithValue("@subgroup", rsNew1.Item("subgroup"))
                                        Using rsNew3 As SqlClient.SqlDataReader = cmNew3.ExecuteReader()
                                            ' Rows with a NULL group name are skipped. A subgroup
                                            ' stored only as a row without a name still gets its
                                            ' node but has no leaves.
                                            If rsNew3.HasRows Then
                                                While rsNew3.Read()
                                                    If Not rsNew3.IsDBNull(0) Then
                                                        TreeView1.Nodes(0).Nodes(a).Nodes(c).Nodes(b).Nodes.Add(rsNew3.Item("groupname"))
                                                    End If
                                                End While
                                            End If
                                        End Using
                                        ' Advances to the next subgroup index even when no group
                                        ' names were added, because the subgroup node itself was
                                        ' added.
                                        b += 1
                                    End While
                                End Using
                                ' Next sub-primary; b restarts because subgroup indices count from
                                ' zero under each sub-primary.
                                c += 1
                                b = 0
                            End While
                        End Using
                        ' Next primary node; c restarts for the same reason.
                        a += 1
                        c = 0
                    End While
                End Using
                MyConnection.Close()
            End Using

        Catch excp As Exception
            ' After a failure the tree keeps whatever nodes were added before it.
            MessageBox.Show(Err.Number & " - " & Err.Description)
        End Try
        TreeView1.EndUpdate()
        ' Fully expanded so every group name shows without clicking.
        TreeView1.ExpandAll()
    End Sub

    ''' <summary>
    ''' The close button disposes the form without asking for confirmation, unlike Escape.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    ''' <summary>
    ''' Menu items forward to the toolbar buttons through PerformClick, so each action's logic lives
    ''' in one place.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.ToolStripButton3.PerformClick()
    End Sub

    ''' <summary>
    ''' Deletes the group named by the four selected levels for the current company, inside a
    ''' transaction. Any runtime error, including one from Open or ExecuteNonQuery, jumps to L0,
    ''' which rolls back and disposes the connection.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        On Error GoTo L0

        'If User Have No Right Then Exit Sub
        If GeneralSetting.HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            Exit Sub
        End If

        'Delete the Data of Group Entry
        Dim delans As MsgBoxResult = MsgBox("Are You Sure to DELETE this Entry..??", MsgBoxStyle.YesNo, "DELETE,,?!")
        If delans = MsgBoxResult.No Then Exit Sub

        Dim MyConn As String = ConfigurationManager.AppSettings.Item("MyConnectionString")

        'Creating Connection
        Dim ConnectionToSQLServer As New SqlClient.SqlConnection(MyConn)
        ConnectionToSQLServer.Open()
        Dim ComandToAddData As New SqlClient.SqlCommand

        ComandToAddData.Connection = ConnectionToSQLServer
        Dim abc = ConnectionToSQLServer.BeginTransaction
        ComandToAddData.Transaction = abc

        ' Maps the radio choice to the literal primary group value stored in grpmast.
        Dim PG As String = ""
        If Me.RadioGroup1.SelectedIndex = 0 Then
            PG = "Balance Sheet"
        ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
            PG = "Profit & Loss Account"
        End If

        ' The reserved='False' condition protects reserved groups. If the match is a reserved row,
        ' nothing is deleted, the count is zero and no success message appears.
        ComandToAddData.CommandText = "DELETE grpmast WHERE primarygrp=@primarygrp and subprimary=@subprimary and subgroup=@subgroup and groupname=@groupname and compid=@compid and reserved='False'"
        ComandToAddData.Parameters.AddWithValue("@primarygrp", PG)
        ComandToAddData.Parameters.AddWithValue("@subprimary", Me.ComboBoxEdit1.Text)
        ComandToAddData.Parameters.AddWithValue("@subgroup", Me.ComboBoxEdit2.Text)
        ' Only the group name is trimmed; the other levels must match the stored text exactly.
        ComandToAddData.Parameters.AddWithValue("@groupname", Trim(Me.ComboBoxEdit3.Text))
        ComandToAddData.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)

        ' Commit runs even when the count is zero, since nothing changed in that case.
        Dim no As Integer = ComandToAddData.ExecuteNonQuery
        abc.Commit()
        If no > 0 Then MsgBox("Successfully Deleted..!!")
        abc = Nothing
        ComandToAddData = Nothing
        ConnectionToSQLServer.Close()
        ConnectionToSQLServer.Dispose()

        ' Clicking New rebuilds the form and reloads the tree, so the deleted group disappears and
        ' the inputs are cleared.
        ToolStripButton1.PerformClick()
        Exit Sub

' If the failure came before BeginTransaction, abc is still Nothing, and the checks keep the
' cleanup from raising a second error.
L0:

        If abc IsNot Nothing Then abc.Rollback()
        If ConnectionToSQLServer IsNot Nothing Then ConnectionToSQLServer.Dispose()
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub

    Private Sub DeleteGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteGroupToolStripMenuItem.Click
        Me.ToolStripButton2.PerformClick()
    End Sub

    ''' <summary>
    ''' Resets the form to a blank entry by disposing every component and control, then re-running
    ''' InitializeComponent, which recreates the controls and rewires their Handles clauses. The
    ''' loop keeps disposing Controls(0) because disposing a control removes it from the collection.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.components.Dispose()
        Do While Me.Controls.Count > 0
            Me.Controls(0).Dispose()
        Loop
        Me.Controls.Clear()
        InitializeComponent()
        ' LoadSettings clears the tax flags and modkey. TreeLoad1 then rebuilds the tree from the
        ' database so it reflects the latest save or delete.
        LoadSettings()
        TreeLoad1()
        RadioGroup1.Focus()
    End Sub

    Private Sub NewGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGroupToolStripMenuItem.Click
        Me.ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' Saves the entry in this order: validate the three text levels, open a transaction, fetch tax
    ''' flags, check rights, then update or insert. Errors, including those thrown inside
    ''' TaxSetting, jump to L0 to roll back.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click

        On Error GoTo L0

        'UPDATE OR INSERT INTO Group Master
        Dim j As Integer

        'Checking Errors......!
        If Trim(Me.ComboBoxEdit3.Text) = "" Then
            Me.ToolStripStatusLabel1.Text = "Please Type GROUP NAME..!!"
            Me.Timer1.Enabled = True
            Me.ErrorProvider1.SetError(Me.ComboBoxEdit3, "Please Type GROUP NAME..!!")
            MessageBox.Show("Please Type GROUP NAME..!!", "GROUP NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ComboBoxEdit3.Focus()
            Exit Sub
        ElseIf Me.ComboBoxEdit1.Text = "" Then
            Me.ToolStripStatusLabel1.Text = "Please Type PRIMARY GROUP NAME..!!"
            Me.Timer1.Enabled = True
            Me.ErrorProvider1.SetError(Me.ComboBoxEdit1, "Please Type PRIMARY GROUP NAME..!!")
            MessageBox.Show("Please Type PRIMARY GROUP NAME..!!", "PRIMARY GROUP NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ComboBoxEdit1.Focus()
            Exit Sub
        ElseIf Me.ComboBoxEdit2.Text = "" Then
            Me.ToolStripStatusLabel1.Text = "Please Type SUB GROUP NAME..!!"
            Me.Timer1.Enabled = True
            Me.ErrorProvider1.SetError(Me.ComboBoxEdit2, "Please Type SUB GROUP NAME..!!")
            MessageBox.Show("Please Type SUB GROUP NAME..!!", "SUB GROUP NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.ComboBoxEdit2.Focus()
            Exit Sub
        End If

        Dim PG As String = ""
        If Me.RadioGroup1.SelectedIndex = 0 Then
            PG = "Balance Sheet"
        ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
            PG = "Profit & Loss Account"
        End If

        Dim MyConn As String = ConfigurationManager.AppSettings.Item("MyConnectionString")

        'Creating Connection
        Dim ConnectionToSQLServer As New SqlClient.SqlConnection(MyConn)
        ConnectionToSQLServer.Open()
        Dim ComandToAddData As New SqlClient.SqlCommand

        ComandToAddData.Connection = ConnectionToSQLServer
        Dim abc = ConnectionToSQLServer.BeginTransaction
        ComandToAddData.Transaction = abc

        ' TaxSetting runs on its own connection, outside the transaction opened above. It must
        ' come before the insert because it sets the flag fields the insert reads.
        Call TaxSetting()

        'If User Have No Right Then Exit Sub
        If GeneralSetting.HaveRight(Me.Name, "RSave") = False And GeneralSetting.HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
            abc.Rollback()
            ConnectionToSQLServer.Dispose()
            Exit Sub
        End If

        ' Try the update first. A count of zero means no non-reserved row matches, and in that
        ' case the group is inserted unless a row with that name already exists.
        ComandToAddData.CommandText = "UPDATE grpmast SET active=@active WHERE primarygrp=@primarygrp and subprimary=@subprimary and subgroup=@subgroup and groupname=@groupname and compid=@compid and reserved='False'"
        ' These six parameters stay in the command's Parameters collection and are reused by the
        ' insert below, which adds only the ten tax parameters.
        ComandToAddData.Parameters.AddWithValue("@active", Me.CheckEdit1.Checked)
        ComandToAddData.Parameters.AddWithValue("@primarygrp", PG)
        ComandToAddData.Parameters.AddWithValue("@subprimary", Me.ComboBoxEdit1.Text)
        ComandToAddData.Parameters.AddWithValue("@subgroup", Me.ComboBoxEdit2.Text)
        ComandToAddData.Parameters.AddWithValue("@groupname", Trim(Me.ComboBoxEdit3.Text))
        ComandToAddData.Parameters.AddWithValue("@compid", GeneralSetting.MyCompanyID)
        ' j counts the non-reserved rows whose active flag was set; reserved rows are never
        ' updated here.
        j = ComandToAddData.ExecuteNonQuery()
        If j = 0 Then
            If GeneralSetting.HaveRight(Me.Name, "RSave") = False Then
                MsgBox("You Have No Rights for this Command..!!", vbInformation, "NO RIGHTS..!!")
                abc.Rollback()
                ConnectionToSQLServer.Dispose()
                Exit Sub
            End If
            With ComandToAddData
                ' NOT EXISTS ignores the reserved column, so a reserved group with the same four
                ' levels blocks the insert and this statement affects no rows. Rows created here
                ' are non-reserved with sortno '0'.
                .CommandText = "INSERT INTO [dbo].[grpmast] ([primarygrp], [subprimary], [subgroup], [groupname], [compid], [reserved], [active], [VATReturn], [SVAT], [PVAT], [CST], [ST], [TDS], [TCS], [Excise], [FBT], [Depriciation], [sortno]) SELECT @primarygrp, @subprimary, @subgroup, @groupname, @compid, 'False', @active, @VATReturn, @SVAT, @PVAT, @CST, @ST, @TDS, @TCS, @Excise, @FBT, @Depriciation, '0' WHERE NOT EXISTS (SELECT 1 FROM grpmast WHERE primarygrp=@primarygrp and subprimary=@subprimary and subgroup=@subgroup and groupname=@groupname and compid=@compid);"
                .Parameters.AddWithValue("@VATReturn", Me.VATReturnBool)
                .Parameters.AddWithValue("@SVAT", Me.SVATBool)
                .Parameters.AddWithValue("@PVAT", Me.PVATBool)
                .Parameters.AddWithValue("@CST", Me.CSTBool)
                .Parameters.AddWithValue("@ST", Me.STBool)
                .Parameters.AddWithValue("@TDS", Me.TDSBool)
                .Parameters.AddWithValue("@TCS", Me.TCSBool)
                .Parameters.AddWithValue("@Excise", Me.ExciseBool)
                .Parameters.AddWithValue("@FBT", Me.FBTBool)
                .Parameters.AddWithValue("@Depriciation", Me.DepriBool)
            End With
            ComandToAddData.ExecuteNonQuery()
        End If

        ' One commit covers both the update and the insert; afterwards the form is reset through
        ' the New button.
        abc.Commit()
        MsgBox("Saved Successfully..!!")
        abc = Nothing
        ComandToAddData = Nothing
        ConnectionToSQLServer.Close()
        ConnectionToSQLServer.Dispose()

        ToolStripButton1.PerformClick()
        Exit Sub

' This path handles only thrown errors, since a rights refusal rolls back and exits above. abc is
' Nothing here when Open itself failed.
L0:
        MsgBox(Err.Number & " - " & Err.Description)     'display error
        If abc IsNot Nothing Then abc.Rollback()
        If ConnectionToSQLServer IsNot Nothing Then ConnectionToSQLServer.Dispose()
    End Sub

    Private Sub ComboBoxEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.GotFocus
        Call Combo2Focus()
    End Sub
    ''' <summary>
    ''' Reloads the subgroup list for the chosen primary and sub-primary, both when ComboBoxEdit2
    ''' gains focus and when the sub-primary selection changes. The text is cleared first so a
    ''' subgroup from the previous sub-primary is not carried over.
    ''' </summary>
    Private Sub Combo2Focus()
        ComboBoxEdit2.Properties.Items.Clear()
        ComboBoxEdit2.Text = ""

        Dim MyConn As String = ConfigurationManager.AppSettings.Item("MyConnectionString")
        Using MyConnection As New SqlClient.SqlConnection(MyConn)
            MyConnection.Open()
            'DataRead for Primary Group
            If RadioGroup1.SelectedIndex = 0 Then
                Dim strSQL As String = "SELECT subgroup FROM grpmast WHERE primarygrp='Balance Sheet' and subprimary=@subprimary and compid=" & Val(GeneralSetting.MyCompanyID) & " group by subgroup"
                Dim cmNew As New SqlClient.SqlCommand(strSQL, MyConnection)
                cmNew.Parameters.AddWithValue("@subprimary", Me.ComboBoxEdit1.Text)
                Using rsNew As SqlClient.SqlDataReader = cmNew.ExecuteReader()
                    While rsNew.Read()
                        ComboBoxEdit2.Properties.Items.Add(rsNew.Item("subgroup"))
                    End While
                End Using
            ElseIf RadioGroup1.SelectedIndex = 1 Then
                Dim strSQL As String = "SELECT subgroup FROM grpmast WHERE primarygrp='Profit & Loss Account' and subprimary=@subprimary and compid=" & Val(GeneralSetting.MyCompanyID) & " group by subgroup"
                Dim cmNew As New SqlClient.SqlCommand(strSQL, MyConnection)
                cmNew.Parameters.AddWithValue("@subprimary", Me.ComboBoxEdit1.Text)
                Using rsNew As SqlClient.SqlDataReader = cmNew.ExecuteReader()
                    While rsNew.Read()
                        ComboBoxEdit2.Properties.Items.Add(rsNew.Item("subgroup"))
                    End While
                End Using
            End If
        End Using
        ' Selecting the first subgroup raises SelectedIndexChanged, which in turn reloads the
        ' group-name list through Combo3Focus.
        ComboBoxEdit2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Enter or Tab moves on to the group name. Tab's own focus move is cancelled in
    ''' ProcessDialogKey, so navigation follows these KeyDown handlers.
    ''' </summary>
    Private Sub ComboBoxEdit2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit2.KeyDown
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.Tab) Then
            ComboBoxEdit3.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit3.GotFocus
        Call Combo3Focus()
    End Sub

    ''' <summary>
    ''' Reloads the group names for the chosen three levels each time ComboBoxEdit3 gains focus or
    ''' the subgroup changes. It clears the typed text, then selects the first name.
    ''' </summary>
    Private Sub Combo3Focus()
        ComboBoxEdit3.Properties.Items.Clear()
        ComboBoxEdit3.Text = ""

        Dim MyConn As String = ConfigurationManager.AppSettings.Item("MyConnectionString")
        Using MyConnection As New SqlClient.SqlConnection(MyConn)
            MyConnection.Open()
            'DataRead for Primary Group
            Dim PG As String = ""
            If Me.RadioGroup1.SelectedIndex = 0 Then
                PG = "Balance Sheet"
            ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
                PG = "Profit & Loss Account"
            End If

            Dim strSQL As String = "SELECT groupname FROM grpmast WHERE primarygrp=@primarygrp and subprimary=@subprimary and subgroup=@subgroup and compid=" & Val(GeneralSetting.MyCompanyID) & " group by groupname"
            Dim cmNew As New SqlClient.SqlCommand(strSQL, MyConnection)
            cmNew.Parameters.AddWithValue("@primarygrp", PG)
            cmNew.Parameters.AddWithValue("@subprimary", Me.ComboBoxEdit1.Text)
            cmNew.Parameters.AddWithValue("@subgroup", Me.ComboBoxEdit2.Text)
            Using rsNew As SqlClient.SqlDataReader = cmNew.ExecuteReader()
                While rsNew.Read()
                    ' NULL names are skipped, as in the tree.
                    If Not rsNew.IsDBNull(0) Then
                        ComboBoxEdit3.Properties.Items.Add(rsNew.Item("groupname"))
                    End If
                End While
            End Using
        End Using
        ComboBoxEdit3.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' On Enter or Tab, looks up the exact group name. If it is found, its active flag is shown and
    ''' modkey becomes 2; otherwise modkey is 1 so a later save copies tax flags for a new group. A
    ''' blank name shows the same warning as save validation and keeps focus here.
    ''' </summary>
    Private Sub ComboBoxEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit3.KeyDown
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.Tab) Then
            If Trim(Me.ComboBoxEdit3.Text) = "" Then
                Me.ToolStripStatusLabel1.Text = "Please Type GROUP NAME..!!"
                Me.Timer1.Enabled = True
                Me.ErrorProvider1.SetError(Me.ComboBoxEdit3, "Please Type GROUP NAME..!!")
                MessageBox.Show("Please Type GROUP NAME..!!", "GROUP NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.ComboBoxEdit3.Focus()
            Else
                Dim MyConn As String = ConfigurationManager.AppSettings.Item("MyConnectionString")
                Using MyConnection As New SqlClient.SqlConnection(MyConn)
                    MyConnection.Open()

                    Dim PG As String = ""
                    If Me.RadioGroup1.SelectedIndex = 0 Then
                        PG = "Balance Sheet"
                    ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
                        PG = "Profit & Loss Account"
                    End If

                    Dim strSQL As String = "SELECT active FROM grpmast WHERE primarygrp=@primarygrp and subprimary=@subprimary and subgroup=@subgroup and groupname=@groupname and compid=" & Val(GeneralSetting.MyCompanyID)
                    Dim cmNew As New SqlClient.SqlCommand(strSQL, MyConnection)
                    cmNew.Parameters.AddWithValue("@primarygrp", PG)
                    cmNew.Parameters.AddWithValue("@subprimary", Me.ComboBoxEdit1.Text)
                    cmNew.Parameters.AddWithValue("@subgroup", Me.ComboBoxEdit2.Text)
                    cmNew.Parameters.AddWithValue("@groupname", Me.ComboBoxEdit3.Text)
                    Using rsNew As SqlClient.SqlDataReader = cmNew.ExecuteReader()
                        If rsNew.HasRows Then
                            rsNew.Read()
                            ' Only the first matching row is read. The active column is converted
                            ' to Boolean, so a NULL value would raise an error here.
                            Me.CheckEdit1.Checked = rsNew.Item("active")
                            modkey = 2
                        Else
                            modkey = 1
                        End If
                    End Using
                End Using
                Me.CheckEdit1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is replaced by whatever CurBalance.TCase returns for it, given the
    ''' current text.
    ''' </summary>
    Private Sub ComboBoxEdit3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit3.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, Me.ComboBoxEdit3.Text)
    End Sub

    ''' <summary>
    ''' Flips the status label's visibility on every tick, so a validation message blinks while
    ''' Timer1 is enabled.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Me.ToolStripStatusLabel1.Visible = False Then
            Me.ToolStripStatusLabel1.Visible = True
        ElseIf Me.ToolStripStatusLabel1.Visible = True Then
            Me.ToolStripStatusLabel1.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Maps the clicked node's depth to the inputs: level 1 is a primary group, 2 a sub-primary, 3
    ''' a subgroup and 4 a group name, while the root "Accounts" at level 0 changes nothing. The
    ''' radio group is set first because its SelectedIndexChanged rebuilds the ComboBoxEdit1 list;
    ''' the node text is added afterwards so it survives that rebuild.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If Me.TreeView1.SelectedNode.Level = 1 Then
            If Me.TreeView1.SelectedNode.Text = "Balance Sheet" Then
                Me.RadioGroup1.SelectedIndex = 0
            ElseIf Me.TreeView1.SelectedNode.Text = "Profit & Loss Account" Then
                Me.RadioGroup1.SelectedIndex = 1
            End If
        ElseIf Me.TreeView1.SelectedNode.Level = 2 Then
            If Me.TreeView1.SelectedNode.Parent.Text = "Balance Sheet" Then
                Me.RadioGroup1.SelectedIndex = 0
            ElseIf Me.TreeView1.SelectedNode.Parent.Text = "Profit & Loss Account" Then
                Me.RadioGroup1.SelectedIndex = 1
            End If
            ' The text is added as an item as well as set, so it is in the list even when it is
            ' not one of the two fixed entries.
            Me.ComboBoxEdit1.Properties.Items.Add(Me.TreeView1.SelectedNode.Text)
            Me.ComboBoxEdit1.Text = Me.TreeView1.SelectedNode.Text
        ElseIf Me.TreeView1.SelectedNode.Level = 3 Then
            If Me.TreeView1.SelectedNode.Parent.Parent.Text = "Balance Sheet" Then
                Me.RadioGroup1.SelectedIndex = 0
            ElseIf Me.TreeView1.SelectedNode.Parent.Parent.Text = "Profit & Loss Account" Then
                Me.RadioGroup1.SelectedIndex = 1
            End If
            Me.ComboBoxEdit2.Properties.Items.Add(Me.TreeView1.SelectedNode.Text)
            ' For example, clicking a subgroup under "Assets" under "Balance Sheet" selects radio
            ' index 0, puts "Assets" in ComboBoxEdit1 and puts the subgroup name in ComboBoxEdit2.
            Me.ComboBoxEdit1.Properties.Items.Add(Me.TreeView1.SelectedNode.Parent.Text)
            Me.ComboBoxEdit1.Text = Me.TreeView1.SelectedNode.Parent.Text
            Me.ComboBoxEdit2.Text = Me.TreeView1.SelectedNode.Text
        ElseIf Me.TreeView1.SelectedNode.Level = 4 Then
            If Me.TreeView1.SelectedNode.Parent.Parent.Parent.Text = "Balance Sheet" Then
                Me.RadioGroup1.SelectedIndex = 0
            ElseIf Me.TreeView1.SelectedNode.Parent.Parent.Parent.Text = "Profit & Loss Account" Then
                Me.RadioGroup1.SelectedIndex = 1
            End If
            ' Same as level 3 but one step further up, plus the group name itself in
            ' ComboBoxEdit3.
            Me.ComboBoxEdit2.Properties.Items.Add(Me.TreeView1.SelectedNode.Parent.Text)
            Me.ComboBoxEdit1.Properties.Items.Add(Me.TreeView1.SelectedNode.Parent.Parent.Text)
            Me.ComboBoxEdit1.Text = Me.TreeView1.SelectedNode.Parent.Parent.Text
            Me.ComboBoxEdit2.Text = Me.TreeView1.SelectedNode.Parent.Text
            Me.ComboBoxEdit3.Text = Me.TreeView1.SelectedNode.Text
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab moves from the primary choice to the sub-primary box. The keyboard path then
    ''' runs through the subgroup, group name and active check to the save button.
    ''' </summary>
    Private Sub RadioGroup1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioGroup1.KeyDown
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.Tab) Then
            ComboBoxEdit1.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Fills the same two-entry lists as ComboBoxEdit1's GotFocus handler. Setting index 0 also
    ''' reloads the subgroup list through ComboBoxEdit1_SelectedIndexChanged.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        'For selection of Primary Group
        'For Balance Sheet
        If Me.RadioGroup1.SelectedIndex = 0 Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add("Liabilities")
                .Properties.Items.Add("Assets")
                .SelectedIndex = 0
            End With
            'For Profit & Loss Account
        ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
            With ComboBoxEdit1
                .Properties.Items.Clear()
                .Properties.Items.Add("Profit & Loss Income Account")
                .Properties.Items.Add("Profit & Loss Expense Account")
                .SelectedIndex = 0
            End With
        End If
    End Sub


    ''' <summary>
    ''' Enter or Tab on the active check shows GroupControl5 and moves focus to the save button;
    ''' SimpleButton2 hides the panel again and returns to the group name.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.Tab) Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub


    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.ComboBoxEdit3.Focus()
        GroupControl5.Visible = False
    End Sub

    ''' <summary>
    ''' Copies the tax flags from a grpmast row in the same primary, sub-primary and subgroup, but
    ''' only when modkey is 1, so a new group inherits a sibling's tax settings. With no such row,
    ''' or with modkey 2, the fields keep their current values. It returns Nothing and is called
    ''' only for this side effect.
    ''' </summary>
    Private Function TaxSetting()
        Dim PG As String = ""
        If Me.RadioGroup1.SelectedIndex = 0 Then
            PG = "Balance Sheet"
        ElseIf Me.RadioGroup1.SelectedIndex = 1 Then
            PG = "Profit & Loss Account"
        End If


        'Tax Setting New Entry
        Dim MyConn As String = ConfigurationManager.AppSettings.Item("MyConnectionString")
        Dim sqlConnection1 As SqlConnection = New SqlConnection(MyConn)
        Dim cmd As SqlCommand
        Dim reader As SqlDataReader
        sqlConnection1.Open()

        If modkey = 1 Then
            ' The flags come from whichever row the reader returns first.
            Dim STRsql As String = "SELECT * FROM grpmast WHERE primarygrp=@primarygrp and subprimary=@subprimary and subgroup=@subgroup and compid=" & Val(GeneralSetting.MyCompanyID)
            cmd = New SqlClient.SqlCommand(STRsql, sqlConnection1)
            cmd.Parameters.AddWithValue("@primarygrp", PG)
            cmd.Parameters.AddWithValue("@subprimary", Me.ComboBoxEdit1.Text)
            cmd.Parameters.AddWithValue("@subgroup", Me.ComboBoxEdit2.Text)
            reader = cmd.ExecuteReader

            If reader.HasRows Then
                reader.Read()
                With reader
                    ' Each column is converted implicitly to Boolean. A NULL tax column would
                    ' throw, and the save handler's L0 then rolls back.
                    Me.VATReturnBool = .Item("VATReturn")        '--Reading data here
                    Me.SVATBool = .Item("SVAT")
                    Me.PVATBool = .Item("PVAT")
                    Me.CSTBool = .Item("CST")
                    Me.STBool = .Item("ST")
                    Me.TDSBool = .Item("TDS")
                    Me.TCSBool = .Item("TCS")
                    Me.ExciseBool = .Item("Excise")
                    Me.FBTBool = .Item("FBT")
                    Me.DepriBool = .Item("Depriciation")
                End With
            End If
        End If

        sqlConnection1.Close()
        Return Nothing
    End Function

    ''' <summary>
    ''' Cancelling validation holds focus in the group-name box while it is blank.
    ''' </summary>
    Private Sub ComboBoxEdit3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ComboBoxEdit3.Validating
        If Trim(Me.ComboBoxEdit3.Text) = "" Then
            e.Cancel = True
            Me.ComboBoxEdit3.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit1.KeyDown
        If (e.KeyCode = Keys.Return) Or (e.KeyCode = Keys.Tab) Then
            ComboBoxEdit2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Tab is turned into Keys.None before base handling, so it no longer moves focus and the
    ''' KeyDown handlers decide where focus goes. Escape asks for confirmation and disposes the form
    ''' on Yes.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = (Keys.Tab) Then
            keyData = Keys.None
        ElseIf keyData = Keys.Escape Then
            Dim answer As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If answer = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    ''' <summary>
    ''' Changing the sub-primary reloads the subgroup list, whose own SelectedIndexChanged then
    ''' reloads the group names.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Call Combo2Focus()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Call Combo3Focus()
    End Sub


End Class
