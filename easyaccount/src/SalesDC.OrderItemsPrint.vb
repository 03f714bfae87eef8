' Handles the item lines of the sales delivery challan form. Choosing an item in the pop-up grid
' DGVSalesItems copies it into the current row of DataGridView1, rejects a repeated code and name
' pair, and loads unit, tax and discount details from Itemmaster. When descriptions are in use,
' the description box can offer past purchase descriptions and may set the quantity. Lines can be
' deleted and are then renumbered, and the challan prints either as text sent to the printer or as
' a Crystal report. The handlers share the current row of DataGridView1, and they share a status
' message that Timer1 and ToolStripStatusLabel1 switch on for a duplicate and off once an entry
' completes.
Imports System.Data.SqlClient
Imports System.Configuration
Partial Public Class SalesDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Enter or Tab, ItemMasterGridIDX picks the mode: 1 copies only the code into TextEdit18
    ''' and returns focus to the name cell, 2 fills the whole line, and any other value does
    ''' nothing.
    ''' </summary>
    Private Sub DGVSalesItems_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVSalesItems.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            If ItemMasterGridIDX = 1 Then
                TextEdit18.Text = DGVSalesItems.Item("ItemCodeCol2", DGVSalesItems.CurrentRow.Index).Value
                DataGridView1.CurrentCell = DataGridView1.Item("ItemNameCol", DataGridView1.CurrentRow.Index)
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            ElseIf ItemMasterGridIDX = 2 Then
                TextEdit19.Text = DGVSalesItems.Item("ItemnameCol2", DGVSalesItems.CurrentRow.Index).Value
                ' The code and name are written into the current row before the duplicate loop, so
                ' the loop compares the row's new values against the other rows.
                DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value = DGVSalesItems.Item("ItemCodeCol2", DGVSalesItems.CurrentRow.Index).Value
                DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value = DGVSalesItems.Item("ItemnameCol2", DGVSalesItems.CurrentRow.Index).Value
                ' The duplicate check runs for every current row, the first included. From any
                ' row, every other row is compared on columns 1 and 2 together, so the same
                ' name under a different code is allowed.
                If DataGridView1.CurrentRow.Index >= 0 Then
                    For I As Integer = 0 To (DataGridView1.RowCount) - 1
                        ' A row is skipped only when it is the current row itself; for example,
                        ' with rows (A1, Bolt) and (A2, Bolt), choosing A1/Bolt on a third row
                        ' matches the first row, while A2/Nut matches neither.
                        If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, I).RowIndex Then
                            If DataGridView1.Item(1, I).Value = DataGridView1.Item(1, DataGridView1.CurrentRow.Index).Value AndAlso _
                                    DataGridView1.Item(2, I).Value = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value Then
                                ToolStripStatusLabel1.Text = "Already Selected this ITEM NAME..! Not able to Select Same Again..!!"
                                Timer1.Enabled = True
                                ErrorProvider1.SetError(TextEdit19, "Already Selected this ITEM NAME..! Not able to Select Same Again..!!")
                                MessageBox.Show("Already Selected this ITEM NAME..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                ' Only column 2 is cleared on a duplicate; the item code written
                                ' above stays in the row.
                                DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value = ""
                                ' Return leaves the item id, order id, stock and unit cells as
                                ' they were before this selection.
                                TextEdit19.Text = ""
                                TextEdit19.Focus()
                                Return
                            End If
                        End If
                    Next
                End If
                ' The item id and sales order id are copied only after the row passes the
                ' duplicate check.
                DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value = DGVSalesItems.Item("itemidcol2", DGVSalesItems.CurrentRow.Index).Value
                DataGridView1.Item("salesordidcol", DataGridView1.CurrentRow.Index).Value = DGVSalesItems.Item("salesordidcol2", DGVSalesItems.CurrentRow.Index).Value
                ' Stock in the multi-stock system is looked up by item id, name and CSToDate, and
                ' in the single-stock system by the name and code now in the grid.
                If IsSingleStkSystem = False Then
                    LabelControl29.Text = GetCurStock(DGVSalesItems.Item("itemidcol2", DGVSalesItems.CurrentRow.Index).Value, TextEdit19.Text, CSToDate, False)
                Else
                    LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
                End If
                ' Without descriptions, focus jumps straight to quantity and the description is
                ' blanked; with them, GroupControl10 opens beside TextEdit19 holding the row's
                ' current description, and the ComboBoxEdit18 handlers take over.
                If UseItemDescription = False Then
                    DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
                    DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                Else
                    GroupControl10.Visible = True
                    GroupControl10.Top = TextEdit19.Top
                    ComboBoxEdit18.Text = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value
                    ComboBoxEdit18.Focus()
                End If
                DGVSalesItems.Visible = False
                Dim MyConString As String = ConfigurationManager.AppSettings("MyConnectionString")
                Using MyConnection As New SqlConnection(MyConString)
                    Dim MyCommand As SqlCommand
                    Dim MyReader As SqlDataReader
                    Dim SQL As String
                    MyConnection.Open()
                    With DataGridView1
                        ' All three of id, code and name must match one Itemmaster row of the
                        ' current company, so a grid row whose values drift from the master finds
                        ' nothing.
                        SQL = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =" & GeneralSetting.MyCompanyID
                        MyCommand = New SqlCommand(SQL, MyConnection)
                        ' Prefixing "" turns an empty cell (Nothing) into an empty string, so each
                        ' parameter always gets a value.
                        MyCommand.Parameters.AddWithValue("@itemid", "" & .Item("itemidcol", .CurrentRow.Index).Value)
                        MyCommand.Parameters.AddWithValue("@itemcode", "" & .Item("itemcodecol", .CurrentRow.Index).Value)
                        MyCommand.Parameters.AddWithValue("@itemname", "" & .Item("itemnamecol", .CurrentRow.Index).Value)
                        MyReader = MyCommand.ExecuteReader()
                        ' With no matching master row, the code, name and id already copied stay
                        ' in the row, and focus goes back to the name cell.
                        If MyReader.HasRows Then
                            MyReader.Read()

                            ' Unit, price unit, free quantity and discount are reset only when the
                            ' chosen item differs from olditemidcol, so picking the same item
                            ' again keeps the values the user edited.
                            If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then
                                .Item("qtyunitcol", .CurrentRow.Index).Value = MyReader("salesper")
                                .Item("priceunitcol", .CurrentRow.Index).Value = MyReader("salesper")
                                ' The godown is reset to 0 and a blank name only when no godown is
                                ' set yet; a godown that is already set is kept.
                                If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
                                    .Item("godidcol", .CurrentRow.Index).Value = 0
                                    .Item("godnamecol", .CurrentRow.Index).Value = ""
                                End If
                                .Item("freecol", .CurrentRow.Index).Value = 0
                                ' The discount comes from the customer's CustDisPer when
                                ' UsePartyDisPer is on, and otherwise from the item's disper.
                                If UsePartyDisPer Then
                                    .Item("discol", .CurrentRow.Index).Value = CustDisPer
                                Else
                                    .Item("discol", .CurrentRow.Index).Value = MyReader("disper")
                                End If
                            End If
                            ' Unit fields, decimal places and salesper are refreshed on every
                            ' selection, even for an unchanged item.
                            .Item("mainunitcol", .CurrentRow.Index).Value = MyReader("mainunit")
                            .Item("innerunitcol", .CurrentRow.Index).Value = MyReader("innerunit")
                            .Item("unitnoscol", .CurrentRow.Index).Value = MyReader("unitnos")
                            .Item("decplacecol", .CurrentRow.Index).Value = MyReader("decimal")
                            .Item("unittypecol", .CurrentRow.Index).Value = MyReader("unittype")
                            .Item("salespercol", .CurrentRow.Index).Value = MyReader("salesper")
                            ' With sales tax off, the line gets 0.00 VAT and duty type Exempt,
                            ' whatever the master row holds.
                            If UseSalesTax Then
                                .Item("vatpercol", .CurrentRow.Index).Value = MyReader("vatper")
                                .Item("dutytypecol", .CurrentRow.Index).Value = MyReader("dutytype")
                            Else
                                .Item("vatpercol", .CurrentRow.Index).Value = "0.00"
                                .Item("dutytypecol", .CurrentRow.Index).Value = "Exempt"
                            End If
                            LabelControl4.Text = FormatNumber(MyReader("purchaserate"), 2)
                            ' Both edit masks follow the item's decimal setting through TextMask,
                            ' so quantity entry matches the unit's precision.
                            TextEdit20.Properties.Mask.EditMask = TextMask(MyReader("decimal"))
                            TextEdit21.Properties.Mask.EditMask = TextMask(MyReader("decimal"))

                        Else
                            MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")
                            DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
                            Timer1.Enabled = False
                            ToolStripStatusLabel1.Visible = False
                            Exit Sub
                        End If
                    End With
                End Using

                ' A completed selection clears any duplicate warning and hides the pop-up grid.
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
                DGVSalesItems.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' LedgerMast opens modally only for users with the RView right on it.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If GeneralSetting.HaveRight(LedgerMast.Name, "RView") Then
            LedgerMast.ShowDialog()
        Else
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
        End If
    End Sub

    ''' <summary>
    ''' A row is removed only while more than one remains, so the grid never becomes empty; any
    ''' error raised is shown as its number and description.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        On Error GoTo L0
        With DataGridView1
            If .RowCount > 1 Then
                If .CurrentRow.Index >= 0 Then
                    .Rows.RemoveAt(.CurrentRow.Index)
                    ArrangeGridSlNo()
                End If
            End If
        End With
        Exit Sub
L0:
        MsgBox(Err.Number & " - " & Err.Description)
    End Sub
    ''' <summary>
    ''' Serial numbers are rewritten from 1 in grid order; deleting row 2 of 4 leaves the rows
    ''' numbered 1, 2, 3.
    ''' </summary>
    Private Sub ArrangeGridSlNo()
        With DataGridView1
            For I As Integer = 0 To .RowCount - 1
                .Item("slnocol", I).Value = I + 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' Only when UseSalesDescFrPurchase is set: an empty box loads every purchase description of
    ''' the current item and company, while typed text loads those returned by FillByItemDescLike
    ''' for that text; a failed fill is shown in a message box and the grid stays visible.
    ''' </summary>
    Private Sub ComboBoxEdit18_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit18.GotFocus
        If UseSalesDescFrPurchase Then
            DGVPurBillDetailDesc.Visible = True
            If Trim(ComboBoxEdit18.Text) = "" Then

                Try
                    TAPurBillAllDetail.FillByItemDesc(EasyaccountDataSet1.PurBillAllDetail, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value, GeneralSetting.MyCompanyID)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    TAPurBillAllDetail.FillByItemDescLike(EasyaccountDataSet1.PurBillAllDetail, ComboBoxEdit18.Text, GeneralSetting.MyCompanyID, DataGridView1.Item("itemidcol", DataGridView1.CurrentRow.Index).Value)
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter and Tab are handled in two blocks: the first stores the typed text and moves to
    ''' quantity, and the second may replace it with the highlighted purchase description before
    ''' closing the panel.
    ''' </summary>
    Private Sub ComboBoxEdit18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit18.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
        End If
        ' Up or Down moves focus into the purchase description grid only if it has rows.
        If e.KeyCode = Windows.Forms.Keys.Down Or e.KeyCode = Windows.Forms.Keys.Up Then
            If UseSalesDescFrPurchase Then
                If DGVPurBillDetailDesc.RowCount > 0 Then
                    DGVPurBillDetailDesc.Focus()
                Else
                    ComboBoxEdit18.Focus()
                End If
            End If
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Tab Then

            If UseSalesDescFrPurchase Then
                If DGVPurBillDetailDesc.RowCount > 0 Then
                    With DGVPurBillDetailDesc
                        ' A highlighted purchase description overrides whatever was typed into the
                        ' box.
                        ComboBoxEdit18.Text = .Item("purdesccol", .CurrentRow.Index).Value
                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
                        If DataGridView1.CurrentRow.Index >= 0 Then
                            For I As Integer = 0 To (DataGridView1.RowCount) - 1
                                If DataGridView1.CurrentRow.Index <> DataGridView1.Item(1, I).RowIndex Then
                                    ' The description column is compared by name. A blank
                                    ' description matches any other blank one.
                                    If DataGridView1.Item("descriptioncol", I).Value = DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value Then
                                        ToolStripStatusLabel1.Text = "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!"
                                        Timer1.Enabled = True
                                        ErrorProvider1.SetError(TextEdit19, "Already Selected this DESCRIPTION..! Not able to Select Same Again..!!")
                                        MessageBox.Show("Already Selected this DESCRIPTION..! Not able to Select Same Again..!!", "WRONG  SELECTION..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                        ' On a duplicate description, both the cell and the box
                                        ' are cleared and focus returns to the box, with the
                                        ' purchase grid still visible.
                                        DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ""
                                        ComboBoxEdit18.Text = ""
                                        ComboBoxEdit18.Focus()
                                        Exit Sub
                                    End If
                                End If
                            Next
                        End If
                        ' The purchase quantity is copied only when it is above zero; a purqtycol
                        ' of 5 sets qtycol to 5, while 0 keeps the quantity already there.
                        If CDec(DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value) > 0 Then
                            DataGridView1.Item("qtycol", DataGridView1.CurrentRow.Index).Value = DGVPurBillDetailDesc.Item("purqtycol", DGVPurBillDetailDesc.CurrentRow.Index).Value
                        End If

                    End With
                End If
            End If
            ' The final text, typed or picked, is stored again, and then the panel, purchase grid
            ' and status message are all closed.
            DataGridView1.Item("descriptioncol", DataGridView1.CurrentRow.Index).Value = ComboBoxEdit18.Text
            DataGridView1.CurrentCell = DataGridView1.Item("qtyCol", DataGridView1.CurrentRow.Index)
            GroupControl10.Visible = False
            DGVPurBillDetailDesc.Visible = False
            Timer1.Enabled = False
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub ComboBoxEdit18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit18.KeyPress
        ' Each typed character is replaced by what TCase returns for that character and the text
        ' already in the box.
        e.KeyChar = TCase(e.KeyChar, ComboBoxEdit18.Text)
    End Sub

    ''' <summary>
    ''' Reads dosprintno from the first genoptions row; with no rows, the function returns the
    ''' Integer default 0, which matches no print layout.
    ''' </summary>
    Private Function GetDosPrintNumber() As Integer
        Dim MyConString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using MyConnection As New SqlConnection(MyConString)
            MyConnection.Open()
            Dim MyCommand As SqlCommand
            Dim MyReader As SqlDataReader
            MyCommand = New SqlCommand("SELECT dosprintno FROM genoptions", MyConnection)
            MyReader = MyCommand.ExecuteReader(CommandBehavior.CloseConnection)
            With MyReader
                If .HasRows Then
                    .Read()
                    GetDosPrintNumber = .Item("dosprintno")
                End If
            End With
        End Using
    End Function

    ''' <summary>
    ''' Printing requires the RPrint right on this form, and SalesPrintFormat picks text output for
    ''' the printer or a Crystal report.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If GeneralSetting.HaveRight(Name, "RPrint") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If SalesPrintFormat = "Dos Print" Then
            GroupControl11.Visible = True
            ' Each branch calls GetDosPrintNumber again, opening a new connection each time; 1 and
            ' 3 build nothing here, and values 5 and up to 0 match no branch.
            If GetDosPrintNumber() = 1 Then
            ElseIf GetDosPrintNumber() = 2 Then
                GenerateFENDABEXSalesBill(Me.SalesDCID)
            ElseIf GetDosPrintNumber() = 3 Then
            ElseIf GetDosPrintNumber() = 4 Then
                GenerateJALVOLIASalesBill(SalesDCID)
            ElseIf GetDosPrintNumber() = 6 Then
                GenerateMireLiaSalesBill(SalesDCID)
            End If
            ' GroupControl11 is enlarged to 915 by 602 and moved to the form's top-left corner.
            GroupControl11.Size = New System.Drawing.Size(915, 602)
            GroupControl11.Location = New Point(0, 0)
            ' Overwrites SalesDC.txt in the temp folder on every print.
            Dim file As New System.IO.StreamWriter(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesDC.txt"))
            ' PStr holds the text built by the chosen layout routine; if no routine ran, whatever
            ' PStr already held is written.
            file.WriteLine(PStr)
            file.Close()
            ' When CSInvPrintCashBill is on, cmd.exe copies the temp SalesBill.txt to the prn
            ' device after a second RPrint check.
            If CompSetModule.CSInvPrintCashBill Then
                If GeneralSetting.HaveRight(Me.Name, "RPrint") = False Then
                    MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                    Exit Sub
                End If
                Dim myProcess As New Process()
                myProcess.StartInfo.FileName = "cmd.exe"
                myProcess.StartInfo.Arguments = "/c type """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesBill.txt") & """ > prn"
                myProcess.StartInfo.UseShellExecute = False
                myProcess.StartInfo.ErrorDialog = False
                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
                myProcess.Start()
            End If
        ElseIf SalesPrintFormat = "Report" Or SalesPrintFormat = "Plain A4" Then
            ' Report and Plain A4 both use SalesDCPrint.rpt from the Reports folder under the
            ' startup path; with saved data off, the report reads the live database.
            Dim myReportDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument()
            myReportDocument.FileName = Application.StartupPath & "\Reports\SalesDCPrint.rpt"
            myReportDocument.ReportOptions.EnableSaveDataWithReport = False
            ' get all tables in the report
            Dim tbl As CrystalDecisions.CrystalReports.Engine.Table
            Dim tblInfo As CrystalDecisions.Shared.TableLogOnInfo
            For Each tbl In myReportDocument.Database.Tables
                tblInfo = tbl.LogOnInfo
                tblInfo.ConnectionInfo.ServerName = CompSetModule.GetServerName()
                tblInfo.ConnectionInfo.DatabaseName = CompSetModule.GetDBPathName()
                ' Only the exact server name ".\SQLEXPRESS" uses Windows authentication with empty
                ' credentials; any other server uses the stored SQL user name and password.
                If tblInfo.ConnectionInfo.ServerName = ".\SQLEXPRESS" Then
                    tblInfo.ConnectionInfo.Password = ""
                    tblInfo.ConnectionInfo.UserID = ""
                    tblInfo.ConnectionInfo.IntegratedSecurity = True
                Else
                    tblInfo.ConnectionInfo.Password = CompSetModule.SQLPassword
                    tblInfo.ConnectionInfo.UserID = CompSetModule.SQLUserName
                    tblInfo.ConnectionInfo.IntegratedSecurity = False
                End If
                tbl.ApplyLogOnInfo(tblInfo)
            Next tbl
            With RptForm
                .Text = "SALES DELIVERY CHALLAN : " & TextEdit15.Text & " PRINT"
                ' The selection formula limits the report to the salesdcmain record whose
                ' SalesDCID matches this form's.
                .CrystalReportViewer1.SelectionFormula = " {salesdcmain.SalesDCID}=" & SalesDCID
                .CrystalReportViewer1.ReportSource = myReportDocument
                .Show()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Dos print layouts that GetDosPrintNumber can choose but no file holds: they build PStr
    ''' for the challan with the SCASalesBill layout.
    ''' </summary>
    Private Sub GenerateFENDABEXSalesBill(ByVal ExSalesBillID As Integer)
        GenerateSCASalesBill(ExSalesBillID)
    End Sub
    Private Sub GenerateJALVOLIASalesBill(ByVal ExSalesBillID As Integer)
        GenerateSCASalesBill(ExSalesBillID)
    End Sub
End Class
