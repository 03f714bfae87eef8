' Lets the user edit every item's opening stock for the current year in one grid. Loading lists
' the company's items that have a row for CurAcYear and leaves only the opening stock column
' editable. Saving checks every row first, then, in one transaction, moves each item's current
' stock by its change and stores the new opening, and reloads the grid afterward.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class ItemOpChange

    Private Sub ItemOpChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Item Opening Change")
        LoadOpenings()
    End Sub

    Private Sub LoadOpenings()
        DataGridView1.Rows.Clear()
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT itemmaster.itemid, itemmaster.itemcode, itemmaster.itemname, itemmaster.unit, itemmasteryear.opstock FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid WHERE itemmaster.compid=@compid and itemmasteryear.year=@year ORDER BY itemmaster.itemname", Con)
            Cmd.Parameters.AddWithValue("@compid", MyCompanyID)
            ' When CurAcYear is Nothing, "" is passed as the year.
            Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                While Rdr.Read()
                    ' Cells are filled by position, so ItemIDCol must stay the column that
                    ' receives the item id the save reads.
                    DataGridView1.Rows.Add(Rdr("itemcode"), Rdr("itemname"), Rdr("unit"), Rdr("opstock"), Rdr("itemid"))
                End While
            End Using
        End Using
        ' Every column but OpStockCol is made read-only, so only opening stock can be changed.
        For Each Col As DataGridViewColumn In DataGridView1.Columns
            Col.ReadOnly = (Col.Name <> "OpStockCol")
        Next
    End Sub

    ''' <summary>
    ''' Stores each item's opening stock for the year; the item's current stock moves by the same
    ''' change, as ItemMaster does.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        If HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        For Each Row As DataGridViewRow In DataGridView1.Rows
            ' Text that is not a number, or a negative value, stops the save before anything is
            ' written. 0 is accepted.
            If Not IsNumeric(Row.Cells("OpStockCol").Value) OrElse Val(Row.Cells("OpStockCol").Value) < 0 Then
                MsgBox("Please Type OPENING STOCK for " & Row.Cells("ItemNameCol").Value & "..!!", MsgBoxStyle.Information, "OPENING STOCK..?!")
                DataGridView1.CurrentCell = Row.Cells("OpStockCol")
                Exit Sub
            End If
        Next
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Tran As SqlTransaction = Con.BeginTransaction()
            Dim Cmd As New SqlCommand("", Con, Tran)
            For Each Row As DataGridViewRow In DataGridView1.Rows
                Cmd.Parameters.Clear()
                ' CDec keeps fractions, so 2.5 is stored as 2.5.
                Cmd.Parameters.AddWithValue("@opstock", CDec(Row.Cells("OpStockCol").Value))
                Cmd.Parameters.AddWithValue("@itemid", Row.Cells("ItemIDCol").Value)
                Cmd.Parameters.AddWithValue("@year", If(CurAcYear, ""))
                ' This must run before the itemmasteryear update, because its subquery reads the
                ' old opening. Opening 10 changed to 15 with a current stock of 40 leaves 45.
                Cmd.CommandText = "UPDATE itemmaster SET curstock=curstock + @opstock - (SELECT opstock FROM itemmasteryear WHERE itemid=@itemid and year=@year) WHERE itemid=@itemid"
                Cmd.ExecuteNonQuery()
                Cmd.CommandText = "UPDATE itemmasteryear SET opstock=@opstock WHERE itemid=@itemid and year=@year"
                Cmd.ExecuteNonQuery()
            Next
            ' If any statement throws, Commit is never reached, and disposing the connection at
            ' End Using rolls the open transaction back, so no row is half saved.
            Tran.Commit()
        End Using
        MsgBox("Saved Successfully..!!")
        ' Reloading shows the values as stored, since the read-only flags are set again.
        LoadOpenings()
    End Sub

End Class
