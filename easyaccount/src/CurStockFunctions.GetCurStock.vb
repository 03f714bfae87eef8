' Refreshes an item's stock through UpdateCurStock, then reads the stored stock, unit and decimal
' count for that item in the current company and formats them as text. Callers get either the bare
' quantity or a padded "name : quantity unit" label, and an empty string when no row matches.
Option Explicit On
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports System.Configuration
Imports DevExpress.Utils

Partial Module CurStockFunctions


    Function GetCurStock(ByVal ItemID As Integer, ByVal ItemName As String, ByVal CurDate As Date, ByVal ShowQtyOnly As Boolean) As String

        Dim MyStockString As String = ""

        ' Runs before the query so the curstock read below reflects CurDate.
        UpdateCurStock(ItemID, ItemName, CurDate)

        Dim MyConnectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using cnn As New SqlConnection(MyConnectionString)
            cnn.Open()
            Dim SqlString As String = "SELECT itemmaster.curstock, itemmaster.unit, itemmaster.decimal " _
                                      & "FROM itemmaster INNER JOIN itemmasteryear ON itemmaster.itemid=itemmasteryear.itemid " _
                                      & "WHERE itemmaster.itemid=@ItemID and itemmaster.itemname=@ItemName and itemmaster.CompID =@CompID"
            Dim cmd As New SqlCommand(SqlString, cnn)
            cmd.Parameters.AddWithValue("@ItemID", ItemID)
            ' A Nothing name is sent as DBNull, and "itemname = NULL" matches no row, so the
            ' result stays empty.
            cmd.Parameters.AddWithValue("@ItemName", If(ItemName, CObj(DBNull.Value)))
            cmd.Parameters.AddWithValue("@CompID", GeneralSetting.MyCompanyID)
            Dim rdr As SqlDataReader
            rdr = cmd.ExecuteReader()
            ' Only the first row is read; the join can repeat an item once per itemmasteryear row,
            ' and each copy carries the same itemmaster values.
            If rdr.HasRows Then
                rdr.Read()
                If ShowQtyOnly = True Then
                    ' The item's decimal column sets the digits shown, so curstock 12.5 with
                    ' decimal 2 gives "12.50".
                    MyStockString = FormatNumber(rdr("curstock"), CInt(rdr("decimal")))
                Else
                    MyStockString = " " & ItemName & " : " & FormatNumber(rdr("curstock"), CInt(rdr("decimal"))) & " " & rdr("unit") & " "
                End If
            End If

        End Using

        Return MyStockString

    End Function

End Module
