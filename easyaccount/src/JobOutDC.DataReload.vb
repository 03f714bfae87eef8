' Loads a saved job-out delivery challan into the form. It reads one header row from JobOutDCMain,
' fills the header controls and form-level fields, then reads that challan's lines from
' JobOutDCSub by the header's JobDCID and rebuilds the grid. Both queries are restricted to the
' current company ID and CurAcYear. The DataLoad flag is set true while the grid is rebuilt and
' cleared once the rows are in. Two key handlers on TextEdit11 move focus on Enter or Tab and pass
' each typed character through CurBalance.TCase.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class JobOutDC
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' CallFrom selects the lookup column: 0 matches SalesNo against dcrefno, 1 against jobdcid.
    ''' The function always returns Nothing, so callers get its work only through the form's
    ''' controls and fields.
    ''' </summary>
    Private Function DataReload(ByVal SalesNo As Integer, ByVal CallFrom As Byte)
        Dim i As Integer = 0
        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using SQLcon1 As New SqlConnection(MyConnectionString)
            SQLcon1.Open()
            Dim SQLstring1 As String = ""
            If CallFrom = 0 Then
                SQLstring1 = "SELECT * FROM JobOutDCMain WHERE dcrefno=@SalesNo and CompID =@CompID and year=@Year"
            ElseIf callfrom = 1 Then
                SQLstring1 = "SELECT * FROM JobOutDCMain WHERE jobdcid=@SalesNo and CompID =@CompID and year=@Year"
            End If
            Dim SQLcommand1 As New SqlCommand(SQLstring1, SQLcon1)
            SQLcommand1.Parameters.AddWithValue("@SalesNo", SalesNo)
            SQLcommand1.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            SQLcommand1.Parameters.AddWithValue("@Year", CurAcYear)
            Dim SQLreader1 As SqlDataReader = SQLcommand1.ExecuteReader
            ' When no header matches, no control or field is changed; only focus moves to
            ' DateEdit1 at the end.
            If SQLreader1.HasRows = True Then
                ' Only the first matching header row is read.
                SQLreader1.Read()
                With SQLreader1
                    Label3.Text = .Item("dcrefno")
                    ' JobDCID is read here because the line query below is keyed on it, not on
                    ' SalesNo.
                    JobDCNumber = .Item("dcrefno")
                    JobDCID = .Item("JobDCID")
                    ' The date is turned into a CSDateFormat string and converted back when
                    ' assigned to DateTime.
                    DateEdit1.DateTime = Format(.Item("dcrefdate"), CSDateFormat)
                    TextEdit2.Text = .Item("CustomerName")
                    ' Once a saved challan is loaded, the customer name and the dcno box are
                    ' locked read-only.
                    TextEdit2.Properties.ReadOnly = True
                    TextEdit3.Text = .Item("street")
                    TextEdit4.Text = .Item("area")
                    TextEdit5.Text = .Item("place")
                    TextEdit6.Text = .Item("pincode")
                    LedgerID = .Item("ledgerid")
                    CustomerID = .Item("CustomerID")

                    TextEdit7.Text = .Item("dcno")
                    TextEdit7.Properties.ReadOnly = True
                    DateEdit2.DateTime = .Item("dcdate")
                    TextEdit8.Text = .Item("transportname")
                    TextEdit9.Text = .Item("vehicleno")
                    TextEdit24.Text = .Item("receiptno")
                    ComboBoxEdit5.Text = .Item("freight")
                    TextEdit25.Text = .Item("packingdetails")
                    TextEdit15.Text = .Item("remarks")
                    TextEdit11.Text = .Item("dcby")

                End With
                DataLoad = True
                ' Existing rows are cleared first, so i starts at 0 and always equals the index of
                ' the row added next.
                DataGridView1.Rows.Clear()

                SQLstring1 = "SELECT * FROM JobOutDCSub WHERE JobDCID=@JobDCID and CompID =@CompID and year=@Year order by slno"

                Dim SQLcommand2 As New SqlCommand(SQLstring1, SQLcon1)
                SQLcommand2.Parameters.AddWithValue("@JobDCID", JobDCID)
                SQLcommand2.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
                SQLcommand2.Parameters.AddWithValue("@Year", CurAcYear)
                Dim SQLreader2 As SqlDataReader = SQLcommand2.ExecuteReader
                If SQLreader2.HasRows = True Then
                    While SQLreader2.Read
                        With DataGridView1
                            .Rows.Add()
                            ' The serial number is the row count after the add, so the first line
                            ' gets 1 and the second gets 2.
                            .Item("slnocol", i).Value = .RowCount
                            .Item("itemcodecol", i).Value = SQLreader2.Item("itemcode")
                            .Item("itemnamecol", i).Value = SQLreader2.Item("itemname")
                            ' If the quantity is in the main unit, it shows the item's decimal
                            ' places; otherwise it shows none. For example, qty 12.25 with decimal
                            ' 2 shows "12.25" in the main unit and "12" in any other unit.
                            If SQLreader2.Item("qtyunit") = SQLreader2.Item("mainunit") Then
                                .Item("qtycol", i).Value = FormatNumber(SQLreader2.Item("qty"), SQLreader2.Item("decimal"))
                            Else
                                .Item("qtycol", i).Value = FormatNumber(SQLreader2.Item("qty"), 0)
                            End If

                            .Item("qtyunitcol", i).Value = SQLreader2.Item("qtyunit")
                            .Item("itemidcol", i).Value = SQLreader2.Item("itemid")
                            .Item("mainunitcol", i).Value = SQLreader2.Item("mainunit")
                            .Item("innerunitcol", i).Value = SQLreader2.Item("innerunit")
                            .Item("unittypecol", i).Value = SQLreader2.Item("unittype")
                            .Item("decplacecol", i).Value = SQLreader2.Item("decimal")
                            .Item("unitnoscol", i).Value = SQLreader2.Item("unitnos")
                            .Item("descriptioncol", i).Value = SQLreader2.Item("description")
                            .Item("godidcol", i).Value = SQLreader2.Item("godid")
                            .Item("godnamecol", i).Value = SQLreader2.Item("godname")
                            ' olditemidcol holds the item ID as it was loaded, next to itemidcol.
                            .Item("olditemidcol", i).Value = SQLreader2.Item("itemid")
                            .Item("jobcardidcol", i).Value = SQLreader2.Item("jobcardid")
                            .Item("partyrefnocol", i).Value = SQLreader2.Item("partyrefno")

                            .Item("lotcol", i).Value = SQLreader2.Item("lot")
                            i = i + 1

                        End With
                    End While
                    ' Setting CurrentCell to Nothing leaves no cell selected after the fill.
                    DataGridView1.CurrentCell = Nothing
                End If
                DataLoad = False
            End If
        End Using
        DateEdit1.Focus()
        Return Nothing
    End Function
    Private Sub TextEdit11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextEdit11.KeyDown
        ' Enter and Tab both move focus from TextEdit11 to TextEdit15.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit15.Focus()
        End If
    End Sub
    Private Sub TextEdit11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit11.KeyPress
        ' Each typed character is replaced by what TCase returns for that character and the box's
        ' current text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit11.Text)
    End Sub
End Class
