' Builds a plain-text sales return slip for a dot-matrix printer and sends a saved copy of it to
' the PRN device. GenerateMitedorSalesReturn reads the return header, company, party, item, ledger
' and round-off rows over one connection. It appends text mixed with ESC/P control codes to the
' shared PStr field, then shows the result in TextBox2. SimpleButton4 pipes SalesReturn.txt from
' the temp folder to the printer, and SimpleButton6 hides the preview, empties PStr and TextBox2
' and triggers ToolStripButton1. Because the generator only appends, PStr has to be emptied
' between slips, as SimpleButton6 does.
Imports System.Data.SqlClient
Imports System.Configuration

Partial Public Class SalesReturn
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one complete slip for the given SalesReturnID to PStr and copies all of PStr into
    ''' TextBox2. The layout assumes 80 columns: most lines are built from FT widths that add up to
    ''' 80.
    ''' </summary>
    Private Sub GenerateMitedorSalesReturn(ByVal ExSalesReturnID As Integer)
        ' PStr is not reset here, so anything already in it stays at the front of the new slip.
        TextBox1.Text = ""
        TextBox2.Text = ""
        ' ESC j is the ESC/P reverse-feed command, sent six times before anything else is printed.
        PStr = PStr & Chr(27) & "j8" 'reverse
        PStr = PStr & Chr(27) & "j8" 'reverse
        PStr = PStr & Chr(27) & "j8" 'reverse
        PStr = PStr & Chr(27) & "j8" 'reverse
        PStr = PStr & Chr(27) & "j8" 'reverse
        PStr = PStr & Chr(27) & "j8" 'reverse
        Dim MyRow As Integer = 0
        Dim CS As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using cn As New SqlConnection(CS)
            cn.Open()
            Dim dr As SqlDataReader
            Dim sq As String
            Dim cmd As SqlCommand
            sq = ""
            sq = "SELECT * FROM SalesReturnMain WHERE SalesReturnID=@SalesReturnID"
            cmd = New SqlCommand(sq, cn)
            cmd.Parameters.AddWithValue("@SalesReturnID", ExSalesReturnID)
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            With dr
                ' Everything after this test, including the closing blank lines, depends on the
                ' header row, so an unknown SalesReturnID leaves only the six feed codes.
                If .HasRows Then
                    .Read()

                    'Print Compny Details
                    PStr = PStr & Chr(27) & "E" & FT(2, MyCompanyName, 50) & vbCrLf
                    ' The company name above is printed in emphasized mode (ESC E), and ESC F at
                    ' the end of the MOBILE line turns it off. If compmast has no row for
                    ' MyCompanyID, the address block, the SALES RETURN title and that ESC F are
                    ' all skipped.
                    Dim cmdcompanydetail As New SqlCommand("SELECT street, area, place, pincode, phone, mobile, tin, cst FROM compmast WHERE compid=@compid", cn)
                    cmdcompanydetail.Parameters.AddWithValue("@compid", MyCompanyID)
                    Dim drcompanydetail As SqlDataReader = cmdcompanydetail.ExecuteReader(CommandBehavior.CloseConnection)
                    With drcompanydetail
                        If .HasRows Then
                            .Read()
                            Dim citypincode As String = UCase(.Item("place") & " - " & .Item("pincode"))
                            PStr = PStr & FT(2, UCase(.Item("street")), 50) & vbCrLf
                            PStr = PStr & FT(2, citypincode, 50) & vbCrLf
                            ' Condensed pitch starts here with SI (Chr(15)) and stays on through
                            ' the item and ledger rows until Chr(18) after the closing rule; two
                            ' 40-wide fields fill the 80 columns.
                            PStr = PStr & Chr(15) & FT(1, "TIN : " & .Item("tin"), 40) & FT(3, "PHONE : " & .Item("phone"), 40) & vbCrLf
                            PStr = PStr & FT(1, "CST : " & .Item("cst"), 40) & FT(3, "MOBILE : " & .Item("mobile"), 38) & Chr(27) & "F" & vbCrLf
                            PStr = PStr & FT(2, "SALES RETURN", 80) & vbCrLf
                            PStr = PStr & vbCrLf
                        End If
                    End With
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    ' The 5-character "TO : " plus a 54-wide name makes the bill fields start at
                    ' column 60. The place line pads with five spaces so the place lines up under
                    ' the name.
                    PStr = PStr & "TO : " & FT(1, UCase(.Item("customername")), 54)
                    ' FormatNumber with 0 digits uses regional grouping, so a reference of 1234
                    ' can print as 1,234.
                    PStr = PStr & "Bill No   : " & FormatNumber(.Item("SalesReturnrefno"), 0) & vbCrLf
                    PStr = PStr & "     " & FT(1, UCase(.Item("place")), 54)
                    PStr = PStr & "Bill Date : " & Format(.Item("returndate"), "dd/MM/yyyy") & vbCrLf
                    Dim cmd3 As New SqlCommand("SELECT mobile, tin FROM partymast WHERE partyid=@partyid and compid=@compid", cn)
                    ' Customerid comes from the outer header reader dr, which is still positioned
                    ' on its row.
                    cmd3.Parameters.AddWithValue("@partyid", dr.Item("Customerid"))
                    cmd3.Parameters.AddWithValue("@compid", MyCompanyID)
                    Dim dr3 As SqlDataReader = cmd3.ExecuteReader(CommandBehavior.CloseConnection)
                    With dr3
                        If .HasRows Then
                            .Read()
                            ' Inside With dr3 the dot refers to the party reader, so the bill type
                            ' from the header row is read through dr by name. When partymast has
                            ' no matching row, this TIN and bill type line is left out.
                            PStr += "     " & FT(1, "TIN : " & .Item("tin"), 54) & _
                            "Bill Type : " & UCase(dr.Item("creditcash")) & vbCrLf
                            MyRow = MyRow + 1
                        End If
                    End With
                    PStr = PStr & vbCrLf
                    MyRow = MyRow + 4
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    PStr = PStr & "SNo.  Particulars                                   Qty          Rate     Amount" & vbCrLf
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    MyRow = MyRow + 3
                    Dim I As Integer
                    Dim MyQtyTotal As Decimal = 0
                    Dim NoItems As Integer = 0

                    ' Items come in slno order. Because the join is inner, a detail row whose
                    ' itemid has no itemmaster row is not printed and is not counted.
                    Dim cmdsub As New SqlCommand("SELECT SalesReturnDetail.vatper, SalesReturnDetail.itemname, SalesReturnDetail.qty, SalesReturnDetail.qtyunit, SalesReturnDetail.price, SalesReturnDetail.amount, itemmaster.manufacturer, itemmaster.localname, SalesReturndetail.itemcode, SalesReturndetail.description, SalesReturndetail.unittype, SalesReturndetail.decplace FROM SalesReturnDetail " & _
                    "INNER JOIN itemmaster ON SalesReturndetail.itemid=itemmaster.itemid WHERE SalesReturndetail.SalesReturnid=@SalesReturnid ORDER BY SalesReturndetail.slno", cn)
                    cmdsub.Parameters.AddWithValue("@SalesReturnid", ExSalesReturnID)
                    Dim drsub As SqlDataReader = cmdsub.ExecuteReader(CommandBehavior.CloseConnection)
                    With drsub
                        If drsub.HasRows Then
                            I = 1
                            Do While drsub.Read
                                ' Column widths 4+2+42+7+1+4+9+11 add up to 80. For unittype
                                ' Multiple, the quantity keeps decplace decimals, so 2.5 with
                                ' decplace 2 prints as 2.50; any other unit type prints with no
                                ' decimals, so 3.25 prints as 3.
                                If drsub.Item("unittype") = "Multiple" Then
                                    PStr = PStr & FT(1, I, 4) & "  " & FT(1, drsub.Item("itemname"), 42) & _
                                                                FT(3, FormatNumber(drsub.Item("qty"), CInt(drsub.Item("decplace")), TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 7) & " " & _
                                                                FT(1, drsub.Item("qtyunit"), 4) & _
                                                                FT(3, FormatNumber(drsub.Item("price"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 9) & _
                                                                FT(3, FormatNumber(drsub.Item("amount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) & vbCrLf
                                Else
                                    PStr = PStr & FT(1, I, 4) & "  " & FT(1, drsub.Item("itemname"), 42) & _
                                                                FT(3, FormatNumber(drsub.Item("qty"), 0, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 7) & " " & _
                                                                FT(1, drsub.Item("qtyunit"), 4) & _
                                                                FT(3, FormatNumber(drsub.Item("price"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 9) & _
                                                                FT(3, FormatNumber(drsub.Item("amount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) & vbCrLf
                                End If
                                ' MyQtyTotal is a Decimal, so fractional quantities are kept in
                                ' the running sum. Two quantities of 2.5 give 5.
                                MyQtyTotal = MyQtyTotal + drsub.Item("qty")
                                I = I + 1
                                MyRow = MyRow + 1
                                NoItems = NoItems + 1
                            Loop
                        End If
                    End With
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    '----------------
                    cmdsub = New SqlCommand("SELECT * FROM SalesReturnsub WHERE SalesReturnid=@SalesReturnid ORDER BY slno", cn)
                    cmdsub.Parameters.AddWithValue("@SalesReturnid", ExSalesReturnID)
                    drsub = cmdsub.ExecuteReader(CommandBehavior.CloseConnection)
                    With drsub
                        If drsub.HasRows Then
                            Do While drsub.Read
                                PStr = PStr & FT(3, drsub.Item("ledgername"), 43) & FT(1, " ", 26) & FT(3, FormatNumber(drsub.Item("amount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) & vbCrLf
                            Loop
                        End If
                    End With

                    ' The dot is the header reader dr again, since the inner With blocks have
                    ' ended. A round-off of exactly zero is not printed.
                    If CDec(.Item("roff")) <> 0 Then
                        PStr = PStr & FT(3, "ROUND OFF", 43) & FT(3, " ", 26) & FT(3, FormatNumber(.Item("roff"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 11) & vbCrLf
                    End If

                    ' DC2 (Chr(18)) cancels condensed pitch, so the total line with its 25, 7 and
                    ' 15 widths prints in normal pitch.
                    PStr = PStr & "--------------------------------------------------------------------------------" & Chr(18) & vbCrLf
                    PStr = PStr & FT(3, " TOTAL AMOUNT", 25) & FT(3, MyQtyTotal, 7) & FT(3, FormatNumber(.Item("billamount"), 2, TriState.UseDefault, TriState.UseDefault, TriState.UseDefault), 15) & vbCrLf
                    ' Condensed pitch is switched on again for the item count, the amount in words
                    ' and the signature line, and is cancelled after "For" and the company name.
                    PStr = PStr & Chr(15) & "No of Items : " & NoItems & vbCrLf
                    Dim tlen As Integer
                    ' The amount in words is split at 70 characters. For a 95-character text, the
                    ' first 70 go after "Rupees : " and the remaining 25 go on a second line,
                    ' indented by nine spaces to match that label.
                    tlen = Len(UCase(AmtInWord(dr.Item("billamount"), True)))
                    PStr = PStr & "Rupees : " & FT(1, Strings.Left(UCase(AmtInWord(dr.Item("billamount"), True)), 70), 70) & vbCrLf
                    If tlen > 70 Then
                        PStr = PStr & "         " & FT(1, Strings.Right(UCase(AmtInWord(dr.Item("billamount"), True)), tlen - 70), 70) & vbCrLf
                    End If
                    PStr = PStr & "--------------------------------------------------------------------------------" & vbCrLf
                    PStr = PStr & FT(3, "For " & MyCompanyName, 80)
                    PStr = PStr & Chr(18) & vbCrLf
                    ' Ten blank lines feed the paper past the end of the slip.
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                    PStr = PStr & vbCrLf
                End If
            End With
        End Using
        ' The preview gets the whole of PStr, including any text left over from earlier calls.
        TextBox2.Text = PStr
    End Sub

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        ' Starts cmd without waiting for it. Disposing the Process object at End Using releases
        ' the handle but does not stop cmd.
        Using MyProcess As New System.Diagnostics.Process
        With MyProcess
            .StartInfo.FileName = "cmd.exe"
            ' type copies the file byte for byte to the PRN device, so the escape codes reach the
            ' printer unchanged. This handler does not write the file, so SalesReturn.txt in the temp folder must
            ' already hold the slip.
            .StartInfo.Arguments = "/c type """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "SalesReturn.txt") & """ > prn"
            .StartInfo.UseShellExecute = False
            .StartInfo.ErrorDialog = False
            .StartInfo.WindowStyle = ProcessWindowStyle.Minimized
            .Start()
        End With
        End Using
    End Sub

    ''' <summary>
    ''' Emptying PStr here lets the next slip start clean, since the generator only appends. The
    ''' preview group is hidden before ToolStripButton1's click is raised.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton6.Click
        GroupControl11.Visible = False
        TextBox2.Text = ""
        PStr = ""
        ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>
    ''' These designer-wired handlers have empty bodies, so the edits and clicks they handle cause
    ''' no action in this file.
    ''' </summary>
    Private Sub TextEdit20_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit20.EditValueChanged

    End Sub

    Private Sub ComboBoxEdit21_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.EditValueChanged

    End Sub

    Private Sub TextEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit2.EditValueChanged

    End Sub

    Private Sub DGVSalesBillDetail_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVSalesBillDetail.CellContentClick

    End Sub

    Private Sub TextEdit23_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit23.EditValueChanged

    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged

    End Sub

    Private Sub TextEdit14_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged

    End Sub

    Private Sub TextEdit22_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit22.EditValueChanged

    End Sub


    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    ''' <summary>
    ''' Like the handlers above, this one does nothing when the selection changes.
    ''' </summary>
    Private Sub ComboBoxEdit4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged

    End Sub
End Class
