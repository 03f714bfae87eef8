' Maintains the company's items through a list of items with this year's opening stock and an
' entry panel for one item. The ItemID field ties them together. ClearEntry sets it to 0 for a new
' item, a double click on the list loads an item and its id, Save inserts or updates depending on
' it, and Delete needs it to be set. Save copies the chosen unit's details from unitmast and
' writes itemmaster and itemmasteryear in one transaction. After a save or delete the panel is
' cleared and the list reloaded.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class ItemMaster

    ' 0 while a new item is typed; the chosen item's id once a row of the list is picked.
    Dim ItemID As Integer = 0

    Private Sub ItemMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Item Master")
        LoadUnits()
        ClearEntry()
        LoadItems()
    End Sub

    Private Sub LoadUnits()
        ComboBoxEdit1.Properties.Items.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' Only units marked active are offered in the unit box, sorted by name.
            Dim Cmd As New SqlCommand("SELECT unit FROM unitmast WHERE active='True' ORDER BY unit", Con)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    ComboBoxEdit1.Properties.Items.Add(Rdr("unit"))
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The inner join lists only items that have an itemmasteryear row for CurAcYear. The opening
    ''' stock shown is that year's value.
    ''' </summary>
    Private Sub LoadItems()
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT itemmaster.itemid, itemmaster.itemcode, itemmaster.itemname, itemmaster.unit, itemmasteryear.opstock FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmaster.compid=@compid and itemmasteryear.year=@year ORDER BY itemmaster.itemname", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.Parameters.AddWithValue("@year", CurAcYear)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    ' Values go in by column position, and the item id ends up in ItemIDCol, which
                    ' the double click reads.
                    DataGridView1.Rows.Add(Rdr("itemcode"), Rdr("itemname"), Rdr("unit"), Rdr("opstock"), Rdr("itemid"))
                End While
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Resets the panel to a new item. ItemID 0 makes the next save an insert and asks for the save
    ''' right. Rates, VAT and opening stock start at 0, the item starts active and not a kit.
    ''' </summary>
    Private Sub ClearEntry()
        ItemID = 0
        TextEdit1.Text = "" : TextEdit2.Text = "" : ComboBoxEdit1.Text = ""
        TextEdit3.Text = "0" : TextEdit4.Text = "0" : TextEdit5.Text = "0" : TextEdit6.Text = "0" : TextEdit7.Text = "0"
        CheckEdit1.Checked = True : CheckEdit2.Checked = False
        TextEdit1.Focus()
    End Sub

    ''' <summary>
    ''' Picking a row of the list loads that item for editing.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' A header click gives row index -1 and loads nothing.
        If e.RowIndex < 0 Then Exit Sub
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' If the item has no row for the current year, Read fails and the panel and ItemID
            ' keep whatever they held before.
            Dim Cmd As New SqlCommand("SELECT itemmaster.*, itemmasteryear.opstock FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmaster.itemid=@itemid and itemmasteryear.year=@year", Con)
            Cmd.Parameters.AddWithValue("@itemid", DataGridView1.Item("ItemIDCol", e.RowIndex).Value)
            Cmd.Parameters.AddWithValue("@year", CurAcYear)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                If Rdr.Read() Then
                    ItemID = Rdr("itemid")
                    ' Appending "" turns a database null into empty text instead of failing.
                    TextEdit1.Text = Rdr("itemcode") & ""
                    TextEdit2.Text = Rdr("itemname") & ""
                    ComboBoxEdit1.Text = Rdr("unit") & ""
                    ' Val turns the text back into a number, so a null shows as 0 and 12.50 shows
                    ' as 12.5.
                    TextEdit3.Text = Val(Rdr("purchaserate") & "")
                    TextEdit4.Text = Val(Rdr("salesrate") & "")
                    TextEdit5.Text = Val(Rdr("mrp") & "")
                    TextEdit6.Text = Val(Rdr("vatper") & "")
                    TextEdit7.Text = Val(Rdr("opstock") & "")
                    ' The flag is compared as text, so only a stored True ticks the box. A null
                    ' gives "" and leaves it unticked.
                    CheckEdit1.Checked = (Rdr("active") & "" = "True")
                    CheckEdit2.Checked = (Rdr("iskit") & "" = "True")
                End If
            End Using
        End Using
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' A new item needs the RSave right, and an item loaded from the list needs RModify.
        If HaveRight(Me.Name, IIf(ItemID = 0, "RSave", "RModify")) = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If Trim(TextEdit2.Text) = "" Then
            MsgBox("Please Type ITEM NAME..!!", MsgBoxStyle.Information, "ITEM NAME..?!")
            TextEdit2.Focus()
            Exit Sub
        End If
        If Trim(ComboBoxEdit1.Text) = "" Then
            MsgBox("Please Select UNIT..!!", MsgBoxStyle.Information, "UNIT..?!")
            ComboBoxEdit1.Focus()
            Exit Sub
        End If
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' The item's own row is excluded by id, so re-saving an item under its unchanged name
            ' passes. For a new item, ItemID 0 is compared, so any item with that name in the
            ' company blocks the save.
            Dim Cmd As New SqlCommand("SELECT COUNT(*) FROM itemmaster WHERE itemname=@itemname and compid=@compid and itemid<>@itemid", Con)
            Cmd.Parameters.AddWithValue("@itemname", Trim(TextEdit2.Text))
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.Parameters.AddWithValue("@itemid", ItemID)
            If CInt(Cmd.ExecuteScalar()) > 0 Then
                MsgBox("This ITEM NAME Already Exists..!!", MsgBoxStyle.Information, "ITEM NAME..?!")
                TextEdit2.Focus()
                Exit Sub
            End If
            ' The unit's main/inner units, count, type and decimals are copied onto the item, as the
            ' bills read them from itemmaster; the unit is also its purchase, sales and MRP unit.
            Cmd = New SqlCommand("SELECT * FROM unitmast WHERE unit=@unit", Con)
            Cmd.Parameters.AddWithValue("@unit", Trim(ComboBoxEdit1.Text))
            ' These defaults stand when the unit has no unitmast row: the typed unit as the main
            ' unit, no inner unit, type Single, 1 per unit and 0 decimals.
            Dim MainUnit As String = Trim(ComboBoxEdit1.Text), InnerUnit As String = "", UnitType As String = "Single"
            Dim UnitNos As Integer = 1, DecPlace As Integer = 0
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                If Rdr.Read() Then
                    MainUnit = Rdr("mainunit") & "" : InnerUnit = Rdr("innerunit") & "" : UnitType = Rdr("unittype") & ""
                    ' Val gives 0 for a null count or decimals column.
                    UnitNos = Val(Rdr("unitnos") & "") : DecPlace = Val(Rdr("decimal") & "")
                    ' A unitmast row with an empty main unit still falls back to the typed unit.
                    If MainUnit = "" Then MainUnit = Trim(ComboBoxEdit1.Text)
                End If
            End Using
            ' The duplicate check and unit read above run before the transaction starts. Only the
            ' writes below are inside it.
            Dim Tran As SqlTransaction = Con.BeginTransaction()
            ' One command carries every parameter for all the statements that follow. Each
            ' statement uses the ones it names, and the rest are passed unused.
            Cmd = New SqlCommand("", Con, Tran)
            Cmd.Parameters.AddWithValue("@itemcode", Trim(TextEdit1.Text))
            Cmd.Parameters.AddWithValue("@itemname", Trim(TextEdit2.Text))
            Cmd.Parameters.AddWithValue("@unit", Trim(ComboBoxEdit1.Text))
            Cmd.Parameters.AddWithValue("@purchaserate", Val(TextEdit3.Text))
            Cmd.Parameters.AddWithValue("@salesrate", Val(TextEdit4.Text))
            Cmd.Parameters.AddWithValue("@mrp", Val(TextEdit5.Text))
            Cmd.Parameters.AddWithValue("@vatper", Val(TextEdit6.Text))
            ' The duty type follows the VAT percent: 0 gives "Exempt", and 5 gives "VAT".
            Cmd.Parameters.AddWithValue("@dutytype", IIf(Val(TextEdit6.Text) = 0, "Exempt", "VAT"))
            Cmd.Parameters.AddWithValue("@opstock", Val(TextEdit7.Text))
            Cmd.Parameters.AddWithValue("@active", CheckEdit1.Checked)
            Cmd.Parameters.AddWithValue("@iskit", CheckEdit2.Checked)
            Cmd.Parameters.AddWithValue("@mainunit", MainUnit)
            Cmd.Parameters.AddWithValue("@innerunit", InnerUnit)
            Cmd.Parameters.AddWithValue("@unitnos", UnitNos)
            Cmd.Parameters.AddWithValue("@decimal", DecPlace)
            Cmd.Parameters.AddWithValue("@unittype", UnitType)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            Cmd.Parameters.AddWithValue("@year", CurAcYear)
            Try
                If ItemID = 0 Then
                    ' OUTPUT INSERTED.ItemID returns the new id as the scalar result. The typed
                    ' opening stock also becomes the starting current stock, the unit fills the
                    ' purchase, sales and MRP unit columns, and the stock-value and damage columns
                    ' start at 0.
                    Cmd.CommandText = "INSERT INTO [dbo].[ItemMaster] ([ItemName], [ItemCode], [Unit], [PurPer], [SalesPer], [MRPPer], [PurchaseRate], [SalesRate], [MRP], [DutyType], [VATPer], [Active], [IsKit], [CompID], [MainUnit], [InnerUnit], [UnitNos], [Decimal], [UnitType], [year], [IsExciseStock], [CurStock], [CurStockVal], [CurDamageStock], [CurDamageVal], [CommissionSale], [IsUpdate], [IsServiceItem]) OUTPUT INSERTED.ItemID VALUES (@itemname, @itemcode, @unit, @unit, @unit, @unit, @purchaserate, @salesrate, @mrp, @dutytype, @vatper, @active, @iskit, @compid, @mainunit, @innerunit, @unitnos, @decimal, @unittype, @year, 'False', @opstock, 0, 0, 0, 'False', 'True', 'False')"
                    ItemID = CInt(Cmd.ExecuteScalar())
                    ' The item id parameter can be added only once the insert has returned it.
                    Cmd.Parameters.AddWithValue("@itemid", ItemID)
                    Cmd.CommandText = "INSERT INTO [dbo].[ItemMasteryear] ([itemid], [year], [opstock], [opdamagestock], [compid]) VALUES (@itemid, @year, @opstock, 0, @compid)"
                    Cmd.ExecuteNonQuery()
                Else
                    Cmd.Parameters.AddWithValue("@itemid", ItemID)
                    ' The current stock moves by the change of the opening stock.
                    Cmd.CommandText = "UPDATE itemmaster SET curstock=curstock + @opstock - (SELECT opstock FROM itemmasteryear WHERE itemid=@itemid and year=@year) WHERE itemid=@itemid"
                    ' Opening 10 changed to 15 moves a current stock of 40 to 45. This must run
                    ' before the itemmasteryear update, because the subquery has to read the old
                    ' opening stock.
                    Cmd.ExecuteNonQuery()
                    Cmd.CommandText = "UPDATE itemmaster SET itemname=@itemname, itemcode=@itemcode, unit=@unit, purper=@unit, salesper=@unit, mrpper=@unit, purchaserate=@purchaserate, salesrate=@salesrate, mrp=@mrp, dutytype=@dutytype, vatper=@vatper, active=@active, iskit=@iskit, mainunit=@mainunit, innerunit=@innerunit, unitnos=@unitnos, decimal=@decimal, unittype=@unittype WHERE itemid=@itemid"
                    Cmd.ExecuteNonQuery()
                    Cmd.CommandText = "UPDATE itemmasteryear SET opstock=@opstock WHERE itemid=@itemid and year=@year"
                    Cmd.ExecuteNonQuery()
                End If
                ' Nothing is kept unless every statement above succeeded.
                Tran.Commit()
            Catch ex As Exception
                Tran.Rollback()
                ' A rolled-back insert may already have set ItemID to an id that no longer exists,
                ' so it is set back to 0.
                ItemID = 0
                MsgBox(ex.Message)
                Exit Sub
            End Try
        End Using
        MsgBox("Saved Successfully..!!")
        ' Clearing first puts the panel back in new-item mode before the list is refreshed.
        ClearEntry()
        LoadItems()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        If HaveRight(Me.Name, "RDelete") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        ' Delete works only on an item picked from the list, since a new entry has no id.
        If ItemID = 0 Then
            MsgBox("Please Select ITEM from the List..!!", MsgBoxStyle.Information, "ITEM..?!")
            Exit Sub
        End If
        If MsgBox("Are You Sure to DELETE this Item..??", MsgBoxStyle.YesNo, "DELETE,,?!") = MsgBoxResult.No Then Exit Sub
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' An item that any entry of the year moved stays: its stock history depends on it.
            Dim Cmd As New SqlCommand("SELECT COUNT(*) FROM itemtrans WHERE itemname=@itemname and itemcode=@itemcode and compid=@compid", Con)
            ' Use is matched by the name and code currently in the text boxes and the company, not
            ' by the item id.
            Cmd.Parameters.AddWithValue("@itemname", Trim(TextEdit2.Text))
            Cmd.Parameters.AddWithValue("@itemcode", Trim(TextEdit1.Text))
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            If CInt(Cmd.ExecuteScalar()) > 0 Then
                MsgBox("This Item is Used in Entries..! Not able to Delete..!!", MsgBoxStyle.Information, "DELETE..?!")
                Exit Sub
            End If
            ' The id parameter is added to the same command, while the name, code and company
            ' parameters stay attached unused.
            Cmd.Parameters.AddWithValue("@itemid", ItemID)
            ' No year filter is used, so the item's rows for every year are removed, and this
            ' happens before its master row.
            Cmd.CommandText = "DELETE FROM itemmasteryear WHERE itemid=@itemid"
            Cmd.ExecuteNonQuery()
            Cmd.CommandText = "DELETE FROM itemmaster WHERE itemid=@itemid"
            Cmd.ExecuteNonQuery()
        End Using
        ClearEntry()
        LoadItems()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ' Clears the panel so the next save creates a new item.
        ClearEntry()
    End Sub

End Class
