' Saves the ledger form's data to SQL Server in one transaction, either creating a new ledger or
' updating the one whose id is held in LedgerID. A new ledger is inserted first, and the id
' returned by OUTPUT INSERTED feeds the party, employee, yearly-balance and bank rows written
' after it. An edit updates those rows the same way, but when an update matches no row it inserts
' one instead. When the rename box is shown and ticked, an edit also writes the new name into the
' stored name columns of many document tables. The same connection, command and transaction are
' reused for every statement, so the whole save commits together or is rolled back in the error
' handler.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Mail

Partial Public Class LedgerMast
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the save button. New and existing ledgers are both saved here, told apart by whether
    ''' LedgerID is zero. Each block of SQL depends on values set by the block before it, such as
    ''' the new ledger id, the new employee id or parameters still attached to the command.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Any run-time error below jumps to L3, which rolls the transaction back.
        On Error GoTo L3
        ' The ledger name is the only required text field. An empty name stops the save before any
        ' connection is opened, so nothing needs rolling back.
        If TextEdit30.Text = "" Then
            ToolStripStatusLabel1.Text = "Please Type LEDGER NAME..!!"
            Timer1.Enabled = True
            ErrorProvider1.SetError(TextEdit30, "Please TYPE LEDGER NAME..!!")
            MessageBox.Show("Please Type LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextEdit30.Focus()
            Exit Sub
        End If
        ' Requires the opening balance to be a non-negative number. For example, "-5" passes
        ' IsNumeric but Val gives -5, which fails. "abc" and an empty box both fail IsNumeric, so
        ' a blank balance also blocks the save. Or evaluates both sides, but Val returns 0 for
        ' text that is not numeric, so it never throws here.
        If Not IsNumeric(TextEdit2.Text) Or Val(TextEdit2.Text) < 0 Then
            ToolStripStatusLabel1.Text = "Please Type LEDGER NAME..!!"
            Timer1.Enabled = True
            ErrorProvider1.SetError(TextEdit30, "Please TYPE LEDGER NAME..!!")
            MessageBox.Show("Please Type LEDGER NAME..!!", "LEDGER NAME..?!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            TextEdit30.Focus()
            Exit Sub
        End If

        Dim strConn As String

        ' The connection string is read from the MyConnectionString app setting. If Open fails,
        ' the error handler runs while strans is still Nothing, so no rollback is attempted.
        strConn = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Dim scon As New SqlClient.SqlConnection(strConn)
        scon.Open()
        Dim sCmd As New SqlClient.SqlCommand
        sCmd.Connection = scon
        Dim strans As SqlTransaction

        ' One transaction covers every statement below, so a failure part way through, for example
        ' in a later CDec or in the rename updates, undoes the ledger insert as well.
        strans = scon.BeginTransaction
        sCmd.Transaction = strans

        Dim NewLedgerID As Integer
        ' A LedgerID of zero marks a ledger that is not yet in the database. Any other value is
        ' treated as the key of an existing ledgermast row for this company.
        If LedgerID = 0 Then
            ' The RSave right is checked only after the transaction has begun. No statement has
            ' run yet, so closing the connection and leaving discards nothing.
            If Not GeneralSetting.HaveRight(Me.Name, "RSave") Then
                scon.Close()
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Exit Sub
            End If
            sCmd.Parameters.Clear()
            ' Mixes parameters for free text with values built straight into the SQL. Checkbox
            ' states become the strings 'True' or 'False'. CDec and CInt of the numeric boxes and
            ' LabelControl1 throw on text that is not numeric, which sends control to the
            ' rollback. OUTPUT INSERTED.LedgerID makes the insert return the new identity, which
            ' ExecuteScalar reads.
            sCmd.CommandText = "INSERT INTO [dbo].[ledgermast] ([ledgername], [groupid], [compid], [reserved], [active], [IsDutyTax], [DutyTaxType], [DTname], [DTTax], [calcmethod], [dtignoretds], [dutytaxid], [isvat], [vatclass], [vatper], [vatid], [issvat], [isst], [stcat], [stid], [istcs], [istds], [tdsdedcoltype], [tdsislower], [tdssection], [tdslowerrate], [tdsignorelimit], [isexcise], [exreg], [exrange], [exdiv], [excomm], [expurchase], [isfbt], [fbtcat], [fbtsection], [fbtid], [isdepri], [istdepri], [iinddepri], [sortno], [dtissalestax], [TDSID], [tdsloweramt], [indirectaffect], [indirectaffper], [indirectaffcalcfrom]) OUTPUT INSERTED.LedgerID VALUES (@ledgername, '" & GrpID & "', " & GeneralSetting.MyCompanyID & ", 'False', '" & CheckEdit1.Checked & "', '" & IsDutyTaxLedger & "', @dutytaxtype, @dtname, " & CDec(TextEdit11.Text) & ", @calcmethod, '" & CheckEdit15.Checked & "', @dutytaxid, '" & CheckEdit3.Checked & "', @vatclass, " & CDec(TextEdit7.Text) & ", @vatid, '" & IsSVat & "', '" & CheckEdit7.Checked & "', @stcat, @stid, '" & CheckEdit8.Checked & "', '" & CheckEdit9.Checked & "', @tdsdedcoltype, '" & CheckEdit5.Checked & "', @tdssection, " & CDec(TextEdit12.Text) & ", '" & CheckEdit17.Checked & "', '" & CheckEdit10.Checked & "', @exreg, @exrange, @exdiv, @excomm, @expurchase, '" & CheckEdit11.Checked & "', @fbtcat, @fbtsection, @fbtid, '" & CheckEdit13.Checked & "', " & CDec(TextEdit1.Text) & ", " & CDec(TextEdit25.Text) & ", '0', '" & IsDTSalesTax & "', " & CInt(LabelControl1.Text) & ", " & CDec(TextEdit41.Text) & ", '" & CheckEdit4.Checked & "', " & CDec(TextEdit42.Text) & ", @indirectaffcalcfrom);"
            sCmd.Parameters.AddWithValue("@ledgername", TextEdit30.Text)
            sCmd.Parameters.AddWithValue("@dutytaxid", DutyTaxID.Text)
            sCmd.Parameters.AddWithValue("@vatid", VATID.Text)
            sCmd.Parameters.AddWithValue("@stid", ServiceTaxID.Text)
            sCmd.Parameters.AddWithValue("@fbtid", FBTID.Text)
            sCmd.Parameters.AddWithValue("@dutytaxtype", ComboBoxEdit6.Text)
            sCmd.Parameters.AddWithValue("@dtname", Trim(TextEdit10.Text))
            sCmd.Parameters.AddWithValue("@calcmethod", ComboBoxEdit7.Text)
            sCmd.Parameters.AddWithValue("@vatclass", Trim(TextEdit6.Text))
            sCmd.Parameters.AddWithValue("@stcat", Trim(TextEdit9.Text))
            sCmd.Parameters.AddWithValue("@tdsdedcoltype", ComboBoxEdit11.Text)
            sCmd.Parameters.AddWithValue("@tdssection", ComboBoxEdit12.Text)
            sCmd.Parameters.AddWithValue("@exreg", Trim(TextEdit3.Text))
            sCmd.Parameters.AddWithValue("@exrange", Trim(TextEdit8.Text))
            sCmd.Parameters.AddWithValue("@exdiv", Trim(TextEdit23.Text))
            sCmd.Parameters.AddWithValue("@excomm", Trim(TextEdit24.Text))
            sCmd.Parameters.AddWithValue("@expurchase", ComboBoxEdit8.Text)
            sCmd.Parameters.AddWithValue("@fbtcat", Trim(TextEdit19.Text))
            sCmd.Parameters.AddWithValue("@fbtsection", Trim(TextEdit20.Text))
            sCmd.Parameters.AddWithValue("@indirectaffcalcfrom", ComboBoxEdit2.Text)
            ' NewLedgerID is the foreign key for every row inserted below: party, employee, yearly
            ' balance and bank.
            NewLedgerID = CInt(sCmd.ExecuteScalar)
            ' Which detail table gets a row depends on the text shown in Label51. Debtor and
            ' creditor groups get a partymast row, staff under Sundry Payable get an empmaster
            ' row, and other groups get neither. The party name is copied from the ledger name box
            ' without trimming.
            If Label51.Text = "Sundry Debtors" Or Label51.Text = "Sundry Creditors" Then
                sCmd.Parameters.Clear()
                sCmd.CommandText = "INSERT INTO [dbo].[partymast] ([type], [name], [partyno], [street], [area], [place], [pincode], [phone], [mobile], [fax], [email], [web], [TIN], [CST], [crlimit], [active], [compid], [ledgerid], [pricegroup], [pan], [line], [transport], [discount], [printname], [address3], [duedays], [pricetype], [distype]) VALUES (@type, @name, @partyno, @street, @area, @place, @pincode, @phone, @mobile, @fax, @email, @web, @tin, @cst, " & CDec(TextEdit15.Text) & ", '" & CheckEdit1.Checked & "', " & GeneralSetting.MyCompanyID & ", " & NewLedgerID & ", @pricegroup, @pan, @line, @transport, " & CDec(TextEdit31.Text) & ", @printname, @address3, " & CInt(TextEdit38.Text) & ", @pricetype, @distype);"
                sCmd.Parameters.AddWithValue("@type", ComboBoxEdit5.Text)
                sCmd.Parameters.AddWithValue("@name", TextEdit30.Text)
                sCmd.Parameters.AddWithValue("@partyno", TextEdit28.Text)
                sCmd.Parameters.AddWithValue("@street", Trim(TextEdit21.Text))
                sCmd.Parameters.AddWithValue("@area", Trim(TextEdit22.Text))
                sCmd.Parameters.AddWithValue("@place", Trim(TextEdit26.Text))
                sCmd.Parameters.AddWithValue("@pincode", Trim(TextEdit27.Text))
                sCmd.Parameters.AddWithValue("@phone", Trim(TextEdit5.Text))
                sCmd.Parameters.AddWithValue("@mobile", Trim(TextEdit14.Text))
                sCmd.Parameters.AddWithValue("@fax", Trim(TextEdit16.Text))
                sCmd.Parameters.AddWithValue("@email", Trim(TextEdit17.Text))
                sCmd.Parameters.AddWithValue("@web", Trim(TextEdit18.Text))
                sCmd.Parameters.AddWithValue("@tin", Trim(TextEdit4.Text))
                sCmd.Parameters.AddWithValue("@cst", Trim(TextEdit13.Text))
                sCmd.Parameters.AddWithValue("@pricegroup", ComboBoxEdit10.Text)
                sCmd.Parameters.AddWithValue("@pan", Trim(TextEdit29.Text))
                sCmd.Parameters.AddWithValue("@line", ComboBoxEdit13.Text)
                sCmd.Parameters.AddWithValue("@transport", ComboBoxEdit1.Text)
                sCmd.Parameters.AddWithValue("@printname", Trim(TextEdit32.Text))
                sCmd.Parameters.AddWithValue("@address3", Trim(TextEdit33.Text))
                sCmd.Parameters.AddWithValue("@pricetype", ComboBoxEdit14.Text)
                sCmd.Parameters.AddWithValue("@distype", ComboBoxEdit9.Text)
                sCmd.ExecuteNonQuery()

            ElseIf Label51.Text = "Sundry Payable" And ComboBoxEdit3.Text = "Staff" Then

                sCmd.Parameters.Clear()
                ' Dates are written as MM/dd/yyyy literals inside the SQL. OUTPUT INSERTED.EmpID
                ' returns the new employee key, which the photo update needs.
                sCmd.CommandText = "INSERT INTO [dbo].[empmaster]([compid], [empname], [doj], [dob], [dor], [emptype], [fathername], [mobile], [marriedstatus], [cstreet], [carea], [cplace], [ccontactno], [relieved], [ledgerid], [SalaryType], [Salary], [IncentivePercent], [IncentiveFor], [age])OUTPUT INSERTED.EmpID VALUES (" & GeneralSetting.MyCompanyID & ", @empname, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', '" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "', @emptype, @fathername, @mobile, '" & CheckEdit14.Checked & "', @cstreet, @carea, @cplace, @ccontactno, '" & CheckEdit12.Checked & "', " & NewLedgerID & ", @salarytype, " & CDec(TextEdit44.Text) & ", " & CDec(TextEdit43.Text) & ", @incentivefor, " & CInt(TextEdit48.Text) & ");"
                sCmd.Parameters.AddWithValue("@empname", Trim(TextEdit30.Text))
                sCmd.Parameters.AddWithValue("@emptype", Trim(ComboBoxEdit18.Text))
                sCmd.Parameters.AddWithValue("@fathername", Trim(TextEdit51.Text))
                sCmd.Parameters.AddWithValue("@mobile", Trim(TextEdit46.Text))
                sCmd.Parameters.AddWithValue("@cstreet", Trim(TextEdit52.Text))
                sCmd.Parameters.AddWithValue("@carea", Trim(TextEdit53.Text))
                sCmd.Parameters.AddWithValue("@cplace", Trim(TextEdit50.Text))
                sCmd.Parameters.AddWithValue("@ccontactno", Trim(TextEdit49.Text))
                sCmd.Parameters.AddWithValue("@salarytype", ComboBoxEdit16.Text)
                sCmd.Parameters.AddWithValue("@incentivefor", ComboBoxEdit15.Text)
                Dim EmpID As Integer = CInt(sCmd.ExecuteScalar)

                ' The photo is stored by a second statement once EmpID is known. Parameters from
                ' the insert are not cleared, so they stay attached but the update does not use
                ' them.
                sCmd.CommandText = "UPDATE empmaster SET photo = @Picture WHERE empid=" & EmpID
                ' Copies the picture box image into a new Bitmap and encodes it as JPEG in memory.
                ' If the picture box has no image, the Bitmap constructor fails and the whole save
                ' is rolled back.
                Using img2 As Image = New Bitmap(PictureBox1.Image)
                    Using stream = New MemoryStream()
                        img2.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
                        ' GetBuffer hands over the stream's internal array. Because the parameter
                        ' holds that array, it is still usable after the stream's Using block
                        ' ends.
                        sCmd.Parameters.Add("@Picture", SqlDbType.VarBinary).Value = stream.GetBuffer()
                    End Using
                End Using
                sCmd.ExecuteNonQuery()
            End If
            sCmd.Parameters.Clear()
            ' Creates this ledger's row for the current accounting year (CompSetModule.CurAcYear).
            ' The entered amount becomes the opening balance with the chosen Dr/Cr side, the
            ' current balance starts at 0 Dr, and ismodified is set to True.
            sCmd.CommandText = "INSERT INTO [dbo].[ledgermastyear] ([LedgerID], [year], [opbalance], [drcr], [CompID], [curbalance], [curdrcr], [ismodified], [ispaymentrecd], [receiptrefno], [receiptid], [ispartamt], [partamt])VALUES (" & NewLedgerID & ", '" & CompSetModule.CurAcYear & "', " & CDec(TextEdit2.Text) & ", @drcr, " & GeneralSetting.MyCompanyID & ", '0', 'Dr', 'True', 'False', '0', '0', 'False', '0');"
            sCmd.Parameters.AddWithValue("@drcr", ComboBoxEdit4.Text)
            sCmd.ExecuteNonQuery()
            ' For a ledger that is not a duty/tax ledger, dtissalestax is reset to NULL after the
            ' insert wrote the IsDTSalesTax string. This runs after the yearly insert, so the
            ' @drcr parameter is still attached but unused.
            If IsDutyTaxLedger = False Then
                sCmd.CommandText = "UPDATE ledgermast SET dtissalestax = NULL WHERE ledgerid=" & NewLedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and reserved='False'"
                sCmd.ExecuteNonQuery()
            End If

            ' Only ledgers whose Label51 reads Bank Accounts get a ledgerbank row holding the bank
            ' name, account, NEFT/RTGS, MICR, branch and IFSC fields.
            If Label51.Text = "Bank Accounts" Then
                sCmd.Parameters.Clear()
                sCmd.CommandText = "INSERT INTO [dbo].[ledgerbank] ([ledgerid], [compid], [bankname], [accountno], [neftrtgs], [micr], [branch], [ifsccode])VALUES (" & NewLedgerID & ", " & GeneralSetting.MyCompanyID & ", @bankname, @accountno, @neftrtgs, @micr, @branch, @ifsccode);"
                sCmd.Parameters.AddWithValue("@bankname", Trim(TextEdit34.Text))
                sCmd.Parameters.AddWithValue("@accountno", Trim(TextEdit35.Text))
                sCmd.Parameters.AddWithValue("@neftrtgs", Trim(TextEdit36.Text))
                sCmd.Parameters.AddWithValue("@micr", Trim(TextEdit37.Text))
                sCmd.Parameters.AddWithValue("@branch", Trim(TextEdit39.Text))
                sCmd.Parameters.AddWithValue("@ifsccode", Trim(TextEdit40.Text))
                sCmd.ExecuteNonQuery()
            End If

        Else
            ' Editing needs the RModify right rather than RSave. As in the new-ledger path, the
            ' check runs before any statement, so closing the connection loses no work.
            If Not GeneralSetting.HaveRight(Me.Name, "RModify") Then
                scon.Close()
                MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
                Exit Sub
            End If
            sCmd.Parameters.Clear()
            ' Updates every ledgermast column from the form except ledgername and sortno, so the
            ' name changes only through the rename block. The reserved='False' filter means a
            ' reserved ledger's master row is left unchanged by this statement.
            sCmd.CommandText = "UPDATE ledgermast SET indirectaffect='" & CheckEdit4.Checked & "', indirectaffper=" & CDec(TextEdit42.Text) & ", indirectaffcalcfrom=@indirectaffcalcfrom, tdsloweramt=" & CDec(TextEdit41.Text) & ", tdsid=" & CInt(LabelControl1.Text) & ", groupid=" & GrpID & ", active='" & CheckEdit1.Checked & "', isdutytax ='" & IsDutyTaxLedger & "', dutytaxtype=@dutytaxtype, dtname=@dtname, dttax=" & CDec(TextEdit11.Text) & ", calcmethod=@calcmethod, DTIgnoreTDS='" & CheckEdit15.Checked & "', dutytaxid=@dutytaxid, dtissalestax='" & IsDTSalesTax & "', isvat='" & CheckEdit3.Checked & "', vatclass=@vatclass, vatper=" & CDec(TextEdit7.Text) & ", vatid=@vatid, issvat='" & IsSVat & "', isst='" & CheckEdit7.Checked & "', stcat=@stcat, stid=@stid, istds='" & CheckEdit8.Checked & "', istcs='" & CheckEdit9.Checked & "', tdsdedcoltype=@tdsdedcoltype, tdsislower='" & CheckEdit5.Checked & "', tdssection=@tdssection, tdslowerrate=" & CDec(TextEdit12.Text) & ", tdsignorelimit='" & CheckEdit17.Checked & "', isexcise='" & CheckEdit10.Checked & "', exreg=@exreg, exrange=@exrange, exdiv=@exdiv, excomm=@excomm, expurchase=@expurchase, isfbt='" & CheckEdit11.Checked & "', fbtcat=@fbtcat, fbtsection=@fbtsection, fbtid=@fbtid, isdepri='" & CheckEdit13.Checked & "', istdepri=" & CDec(TextEdit1.Text) & ", iinddepri=" & CDec(TextEdit25.Text) & " WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and reserved='False'"
            sCmd.Parameters.AddWithValue("@indirectaffcalcfrom", ComboBoxEdit2.Text)
            sCmd.Parameters.AddWithValue("@dutytaxid", DutyTaxID.Text)
            sCmd.Parameters.AddWithValue("@vatid", VATID.Text)
            sCmd.Parameters.AddWithValue("@stid", ServiceTaxID.Text)
            sCmd.Parameters.AddWithValue("@fbtid", FBTID.Text)
            sCmd.Parameters.AddWithValue("@dutytaxtype", ComboBoxEdit6.Text)
            sCmd.Parameters.AddWithValue("@dtname", Trim(TextEdit10.Text))
            sCmd.Parameters.AddWithValue("@calcmethod", ComboBoxEdit7.Text)
            sCmd.Parameters.AddWithValue("@vatclass", Trim(TextEdit6.Text))
            sCmd.Parameters.AddWithValue("@stcat", Trim(TextEdit9.Text))
            sCmd.Parameters.AddWithValue("@tdsdedcoltype", ComboBoxEdit11.Text)
            sCmd.Parameters.AddWithValue("@tdssection", ComboBoxEdit12.Text)
            sCmd.Parameters.AddWithValue("@exreg", Trim(TextEdit3.Text))
            sCmd.Parameters.AddWithValue("@exrange", Trim(TextEdit8.Text))
            sCmd.Parameters.AddWithValue("@exdiv", Trim(TextEdit23.Text))
            sCmd.Parameters.AddWithValue("@excomm", Trim(TextEdit24.Text))
            sCmd.Parameters.AddWithValue("@expurchase", ComboBoxEdit8.Text)
            sCmd.Parameters.AddWithValue("@fbtcat", Trim(TextEdit19.Text))
            sCmd.Parameters.AddWithValue("@fbtsection", Trim(TextEdit20.Text))

            Dim val1 As Integer
            val1 = sCmd.ExecuteNonQuery()

            ' Update-then-insert for the party row. For example, if a ledger is moved from another
            ' group into Sundry Debtors, it has no partymast row yet, so the update reports 0 rows
            ' and the insert below creates one using the existing LedgerID.
            If Label51.Text = "Sundry Debtors" Or Label51.Text = "Sundry Creditors" Then
                Dim val3 As Integer = 0
                sCmd.Parameters.Clear()
                ' The party row is matched on ledgerid and compid. Its name changes only
                ' through the rename block further down.
                sCmd.CommandText = "UPDATE partymast SET distype=@distype, pricetype=@pricetype, duedays=" & CInt(TextEdit38.Text) & ", address3=@address3, printname=@printname, transport=@transport, discount=" & CDec(TextEdit31.Text) & ", line=@line, pan=@pan, type=@type, partyno=@partyno, street=@street, area=@area, place=@place, pincode=@pincode, phone=@phone, mobile=@mobile, fax=@fax, email=@email, web=@web, tin=@tin, cst=@cst, crlimit=" & CDec(TextEdit15.Text) & ", active='" & CheckEdit1.Checked & "', pricegroup=@pricegroup WHERE compid=" & GeneralSetting.MyCompanyID & " and ledgerid=" & LedgerID
                sCmd.Parameters.AddWithValue("@distype", ComboBoxEdit9.Text)
                sCmd.Parameters.AddWithValue("@pricetype", ComboBoxEdit14.Text)
                sCmd.Parameters.AddWithValue("@address3", Trim(TextEdit33.Text))
                sCmd.Parameters.AddWithValue("@printname", Trim(TextEdit32.Text))
                sCmd.Parameters.AddWithValue("@transport", ComboBoxEdit1.Text)
                sCmd.Parameters.AddWithValue("@line", ComboBoxEdit13.Text)
                sCmd.Parameters.AddWithValue("@pan", Trim(TextEdit29.Text))
                sCmd.Parameters.AddWithValue("@type", ComboBoxEdit5.Text)
                sCmd.Parameters.AddWithValue("@partyno", Trim(TextEdit28.Text))
                sCmd.Parameters.AddWithValue("@street", Trim(TextEdit21.Text))
                sCmd.Parameters.AddWithValue("@area", Trim(TextEdit22.Text))
                sCmd.Parameters.AddWithValue("@place", Trim(TextEdit26.Text))
                sCmd.Parameters.AddWithValue("@pincode", Trim(TextEdit27.Text))
                sCmd.Parameters.AddWithValue("@phone", Trim(TextEdit5.Text))
                sCmd.Parameters.AddWithValue("@mobile", Trim(TextEdit14.Text))
                sCmd.Parameters.AddWithValue("@fax", Trim(TextEdit16.Text))
                sCmd.Parameters.AddWithValue("@email", Trim(TextEdit17.Text))
                sCmd.Parameters.AddWithValue("@web", Trim(TextEdit18.Text))
                sCmd.Parameters.AddWithValue("@tin", Trim(TextEdit4.Text))
                sCmd.Parameters.AddWithValue("@cst", Trim(TextEdit13.Text))
                sCmd.Parameters.AddWithValue("@pricegroup", ComboBoxEdit10.Text)
                val3 = sCmd.ExecuteNonQuery()

                If val3 = 0 Then
                    sCmd.Parameters.Clear()
                    ' The insert builds a full new parameter set because the collection was
                    ' cleared. This also supplies @name, which the update above did not set.
                    sCmd.CommandText = "INSERT INTO [dbo].[partymast] ([type], [name], [partyno], [street], [area], [place], [pincode], [phone], [mobile], [fax], [email], [web], [TIN], [CST], [crlimit], [active], [compid], [ledgerid], [pricegroup], [pan], [line], [transport], [discount], [printname], [address3], [duedays], [pricetype], [distype]) VALUES (@type, @name, @partyno, @street, @area, @place, @pincode, @phone, @mobile, @fax, @email, @web, @tin, @cst, " & CDec(TextEdit15.Text) & ", '" & CheckEdit1.Checked & "', " & GeneralSetting.MyCompanyID & ", " & LedgerID & ", @pricegroup, @pan, @line, @transport, " & CDec(TextEdit31.Text) & ", @printname, @address3, " & CInt(TextEdit38.Text) & ", @pricetype, @distype);"
                    sCmd.Parameters.AddWithValue("@type", ComboBoxEdit5.Text)
                    sCmd.Parameters.AddWithValue("@name", TextEdit30.Text)
                    sCmd.Parameters.AddWithValue("@partyno", TextEdit28.Text)
                    sCmd.Parameters.AddWithValue("@street", Trim(TextEdit21.Text))
                    sCmd.Parameters.AddWithValue("@area", Trim(TextEdit22.Text))
                    sCmd.Parameters.AddWithValue("@place", Trim(TextEdit26.Text))
                    sCmd.Parameters.AddWithValue("@pincode", Trim(TextEdit27.Text))
                    sCmd.Parameters.AddWithValue("@phone", Trim(TextEdit5.Text))
                    sCmd.Parameters.AddWithValue("@mobile", Trim(TextEdit14.Text))
                    sCmd.Parameters.AddWithValue("@fax", Trim(TextEdit16.Text))
                    sCmd.Parameters.AddWithValue("@email", Trim(TextEdit17.Text))
                    sCmd.Parameters.AddWithValue("@web", Trim(TextEdit18.Text))
                    sCmd.Parameters.AddWithValue("@tin", Trim(TextEdit4.Text))
                    sCmd.Parameters.AddWithValue("@cst", Trim(TextEdit13.Text))
                    sCmd.Parameters.AddWithValue("@pricegroup", ComboBoxEdit10.Text)
                    sCmd.Parameters.AddWithValue("@pan", Trim(TextEdit29.Text))
                    sCmd.Parameters.AddWithValue("@line", ComboBoxEdit13.Text)
                    sCmd.Parameters.AddWithValue("@transport", ComboBoxEdit1.Text)
                    sCmd.Parameters.AddWithValue("@printname", Trim(TextEdit32.Text))
                    sCmd.Parameters.AddWithValue("@address3", Trim(TextEdit33.Text))
                    sCmd.Parameters.AddWithValue("@pricetype", ComboBoxEdit14.Text)
                    sCmd.Parameters.AddWithValue("@distype", ComboBoxEdit9.Text)
                    sCmd.ExecuteNonQuery()
                End If
            ElseIf Label51.Text = "Sundry Payable" And ComboBoxEdit3.Text = "Staff" Then
                ' Same update-then-insert pattern for a staff ledger's employee row. The employee
                ' name is not set here; it is changed only by the rename block.
                Dim val2 As Integer = 0
                sCmd.Parameters.Clear()
                ' This update matches the employee row by ledgerid alone, while the photo update
                ' in the Else branch also filters on compid.
                sCmd.CommandText = "UPDATE EMPMASTer SET doj='" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', dob='" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', dor='" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "', emptype=@emptype, fathername=@fathername, mobile=@mobile, marriedstatus='" & CheckEdit14.Checked & "', cstreet=@cstreet, carea=@carea, cplace=@cplace, ccontactno=@ccontactno, relieved='" & CheckEdit12.Checked & "', salarytype=@salarytype, salary=" & CDec(TextEdit44.Text) & ", incentivepercent=" & CDec(TextEdit43.Text) & ", incentivefor=@incentivefor, age=" & CInt(TextEdit48.Text) & " WHERE ledgerid=" & LedgerID
                sCmd.Parameters.AddWithValue("@emptype", Trim(ComboBoxEdit18.Text))
                sCmd.Parameters.AddWithValue("@fathername", Trim(TextEdit51.Text))
                sCmd.Parameters.AddWithValue("@mobile", Trim(TextEdit46.Text))
                sCmd.Parameters.AddWithValue("@cstreet", Trim(TextEdit52.Text))
                sCmd.Parameters.AddWithValue("@carea", Trim(TextEdit53.Text))
                sCmd.Parameters.AddWithValue("@cplace", Trim(TextEdit50.Text))
                sCmd.Parameters.AddWithValue("@ccontactno", Trim(TextEdit49.Text))
                sCmd.Parameters.AddWithValue("@salarytype", ComboBoxEdit16.Text)
                sCmd.Parameters.AddWithValue("@incentivefor", ComboBoxEdit15.Text)
                val2 = sCmd.ExecuteNonQuery()
                ' When no employee row exists, the insert reuses the parameters the update left
                ' attached (@emptype, @fathername and the rest). Only @empname is added, so
                ' clearing the collection between the two statements would make the insert fail.
                If val2 = 0 Then

                    sCmd.CommandText = "INSERT INTO [dbo].[empmaster]([compid], [empname], [doj], [dob], [dor], [emptype], [fathername], [mobile], [marriedstatus], [cstreet], [carea], [cplace], [ccontactno], [relieved], [ledgerid], [SalaryType], [Salary], [IncentivePercent], [IncentiveFor], [age])OUTPUT INSERTED.EmpID VALUES (" & GeneralSetting.MyCompanyID & ", @empname, '" & Format(DateEdit1.DateTime, "MM/dd/yyyy") & "', '" & Format(DateEdit2.DateTime, "MM/dd/yyyy") & "', '" & Format(DateEdit3.DateTime, "MM/dd/yyyy") & "', @emptype, @fathername, @mobile, '" & CheckEdit14.Checked & "', @cstreet, @carea, @cplace, @ccontactno, '" & CheckEdit12.Checked & "', " & LedgerID & ", @salarytype, " & CDec(TextEdit44.Text) & ", " & CDec(TextEdit43.Text) & ", @incentivefor, " & CInt(TextEdit48.Text) & ");"
                    sCmd.Parameters.AddWithValue("@empname", Trim(TextEdit30.Text))
                    Dim EmpID As Integer = CInt(sCmd.ExecuteScalar)
                    ' Uses a new parameter name because the collection still holds every earlier
                    ' parameter. A name different from the one used in the other photo branch
                    ' keeps each name unique within the uncleared collection.
                    sCmd.CommandText = "UPDATE empmaster SET photo = @Picture1 WHERE empid=" & EmpID
                    Using img2 As Image = New Bitmap(PictureBox1.Image)
                        Using stream = New MemoryStream()
                            img2.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
                            sCmd.Parameters.Add("@Picture1", SqlDbType.VarBinary).Value = stream.GetBuffer()
                        End Using
                    End Using
                    sCmd.ExecuteNonQuery()
                Else
                    ' An existing employee only has its photo replaced, matched by ledger and
                    ' company. The picture is read from PictureBox1 just as in the insert path.
                    sCmd.CommandText = "UPDATE empmaster SET photo = @Picture2 WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    Using img2 As Image = New Bitmap(PictureBox1.Image)
                        Using stream = New MemoryStream()
                            img2.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
                            sCmd.Parameters.Add("@Picture2", SqlDbType.VarBinary).Value = stream.GetBuffer()
                        End Using
                    End Using
                    sCmd.ExecuteNonQuery()
                End If
            End If

            sCmd.Parameters.Clear()
            ' Updates the opening balance and Dr/Cr side for the current year only and marks the
            ' row as modified. The current balance columns are left untouched.
            sCmd.CommandText = "UPDATE ledgermastyear SET ismodified='True', opbalance=" & CDec(TextEdit2.Text) & ", drcr=@drcr WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and year='" & CompSetModule.CurAcYear & "'"
            sCmd.Parameters.AddWithValue("@drcr", ComboBoxEdit4.Text)
            Dim val As Integer
            val = sCmd.ExecuteNonQuery()

            ' If the ledger has no row for the current year, for example one created in an earlier
            ' year and first edited now, a row is inserted. That insert reuses the @drcr parameter
            ' still attached from the update.
            If val = 0 Then
                sCmd.CommandText = "INSERT INTO [dbo].[ledgermastyear] ([LedgerID], [year], [opbalance], [drcr], [CompID], [curbalance], [curdrcr], [ismodified])VALUES (" & LedgerID & ", '" & CompSetModule.CurAcYear & "', " & CDec(TextEdit2.Text) & ", @drcr, " & GeneralSetting.MyCompanyID & ", '0', 'Dr', 'True');"
                sCmd.ExecuteNonQuery()
            End If

            If Label51.Text = "Bank Accounts" Then
                sCmd.Parameters.Clear()
                ' The bank update leaves BankName unchanged. That column is rewritten only by the
                ' rename block, which sets it to the ledger name.
                sCmd.CommandText = "UPDATE ledgerbank SET branch=@branch, ifsccode=@ifsccode, accountno=@accountno, neftrtgs=@neftrtgs, micr=@micr WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                sCmd.Parameters.AddWithValue("@branch", Trim(TextEdit39.Text))
                sCmd.Parameters.AddWithValue("@ifsccode", Trim(TextEdit40.Text))
                sCmd.Parameters.AddWithValue("@accountno", Trim(TextEdit35.Text))
                sCmd.Parameters.AddWithValue("@neftrtgs", Trim(TextEdit36.Text))
                sCmd.Parameters.AddWithValue("@micr", Trim(TextEdit37.Text))
                Dim val4 As Integer = sCmd.ExecuteNonQuery()
                ' With no ledgerbank row yet, for example after a ledger is moved into Bank
                ' Accounts, the insert reuses the five parameters from the update and adds only
                ' @bankname.
                If val4 = 0 Then
                    sCmd.CommandText = "INSERT INTO [dbo].[ledgerbank] ([ledgerid], [compid], [bankname], [accountno], [neftrtgs], [micr], [branch], [ifsccode])VALUES (" & LedgerID & ", " & GeneralSetting.MyCompanyID & ", @bankname, @accountno, @neftrtgs, @micr, @branch, @ifsccode);"
                    sCmd.Parameters.AddWithValue("@bankname", Trim(TextEdit34.Text))
                    sCmd.ExecuteNonQuery()
                End If
            End If

            ' Clears dtissalestax for ledgers that are not duty/tax, after the ledgermast update
            ' wrote IsDTSalesTax. The parameter collection is not cleared first, and this
            ' statement uses no parameters.
            If IsDutyTaxLedger = False Then
                sCmd.CommandText = "UPDATE ledgermast SET dtissalestax = NULL WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID & " and reserved='False'"
                sCmd.ExecuteNonQuery()
            End If

            ' Renaming runs only when the rename box is both visible and ticked. The trimmed
            ' ledger name is then copied into the stored name columns of the master, document and
            ' transaction tables below. Every statement reuses the single @newname parameter and
            ' runs in the same transaction.
            If CheckEdit2.Visible = True Then
                If CheckEdit2.Checked = True Then
                    sCmd.Parameters.Clear()
                    ' The collection is cleared once here, so @newname is the only parameter for
                    ' every rename statement that follows.
                    sCmd.Parameters.AddWithValue("@newname", Trim(TextEdit30.Text))

                    sCmd.CommandText = "UPDATE CallMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    ' CallReport and several other tables hold more than one ledger reference,
                    ' such as a service ledger and a bank/cash ledger. Each column is renamed only
                    ' in the rows where its own id column matches this ledger.
                    sCmd.CommandText = "UPDATE CallReport SET ServiceLedger=@newname WHERE Serviceledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE CallReport SET BankCashLedger=@newname WHERE BankCashledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE ClaimDelivery SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE ClaimDelivery SET ServiceLedger=@newname WHERE Serviceledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE ClaimDelivery SET BankCashLedgerName=@newname WHERE BankCashledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    ' ClaimMain links to the customer through PartyMast.PartyID rather than a
                    ' ledger id, so it is joined to PartyMast to find the rows that belong to this
                    ' ledger.
                    sCmd.CommandText = "UPDATE ClaimMain SET CustomerName=@newname FROM ClaimMain INNER JOIN PartyMast ON ClaimMain.CustomerID = PartyMast.PartyID WHERE PartyMast.LedgerID=" & LedgerID & " and ClaimMain.compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE ClaimReceive SET SupplierName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE ClaimReceive SET ServiceLedger=@newname WHERE Serviceledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE ClaimReceive SET BankCashLedgerName=@newname WHERE BankCashledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    ' Supplier claims are found in the same way, through a join on PartyMast by
                    ' SupplierID.
                    sCmd.CommandText = "UPDATE ClaimSubmitMain SET SupplierName=@newname FROM ClaimSubmitMain INNER JOIN PartyMast ON ClaimSubmitMain.SupplierID = PartyMast.PartyID WHERE PartyMast.LedgerID=" & LedgerID & " and ClaimSubmitMain.compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE CustReceipt SET customername=@newname WHERE Custledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE CustReceipt SET BankCashLedgerName=@newname WHERE BankCashledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE EmpDebit SET EmpName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    ' The employee master name follows the ledger name only here, since neither
                    ' the employee update nor the employee insert in the edit path writes empname.
                    sCmd.CommandText = "UPDATE EmpMaster SET empName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE JobBillMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE JobBillMain SET JobWorkLedger=@newname WHERE JobWorkLedgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE JobBillMain SET CashLedgerName=@newname WHERE Cashledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE JobBillSub SET LedgerName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE JobCardMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE JobInDCMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE JobOutDCMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    ' A bank ledger's BankName is overwritten with the ledger name, matching what
                    ' the new-ledger path would not do, since it stores the typed bank name.
                    sCmd.CommandText = "UPDATE LedgerBank SET BankName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    ' The ledger's own name changes in this statement only. The master update
                    ' above deliberately skips ledgername.
                    sCmd.CommandText = "UPDATE LedgerMAst SET LedgerName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    ' The party master name follows the rename here, because the partymast update
                    ' in the edit path does not set name.
                    sCmd.CommandText = "UPDATE PartyMast SET Name=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE PurBillMain SET SupplierName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE PurBillMain SET PurLedger=@newname WHERE Purledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE PurBillSub SET LedgerName=@newname WHERE Ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE PurDCMain SET SupplierName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE PurOrderMain SET SupplierName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE PurOrderSub SET LedgerName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE PurReturnMain SET SupplierName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE PurReturnMain SET PurLedger=@newname WHERE Purledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE PurReturnSub SET LedgerNAme=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE RentalMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE RentalMain SET RentalLedger=@newname WHERE Rentalledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE RentalSub SET LedgerName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesBillMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesBillMain SET salesLedger=@newname WHERE Salesledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesBillSub SET LedgerName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesDCMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesOrderMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesOrderSub SET LedgerName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesProMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesProMain SET SalesLedger=@newname WHERE Salesledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesProSub SET LedgerNAme=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesReturnMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesReturnMain SET SalesLedger=@newname WHERE Salesledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SalesReturnSub SET LedgerNAme=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SerContractMain SET customername=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SerContractMain SET ServiceLedger=@newname WHERE Serviceledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SerContractSub SET LedgerNAme=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SubBillMain SET ContractorName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SubBillMain SET JobWorkLedger=@newname WHERE JobWorkLedgerID=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SubBillSub SET LedgerNAme=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SubInDCMain SET ContractorName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SubOrderMain SET ContractorName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SubOutDCMain SET ContractorName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SubOutDCParty SET PartyName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SubPayment SET ContractorName=@newname WHERE Subledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SupplierPayment SET SupplierName=@newname WHERE Supledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    sCmd.CommandText = "UPDATE SupplierPayment SET BankCashLedgerName=@newname WHERE BankCashLedgerID=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                    ' TransData rows for this ledger and company take the new name as well, like
                    ' the other document tables.
                    sCmd.CommandText = "UPDATE TransData SET LedgerName=@newname WHERE ledgerid=" & LedgerID & " and compid=" & GeneralSetting.MyCompanyID
                    sCmd.ExecuteNonQuery()

                End If
            End If

        End If


        ' Commit runs only after every branch above has succeeded. An error anywhere earlier jumps
        ' past it to the rollback.
        strans.Commit()
        MsgBox("Saved Successfully..!!")
        ' strans is set to Nothing after the commit, so if a later error reaches the handler, for
        ' example from the button click below, the handler does not try to roll back a transaction
        ' that has already been committed.
        strans = Nothing
        sCmd = Nothing

        scon.Close()
        scon.Dispose()

        ' Runs ToolStripButton1's click handling after the connection is closed. An error raised
        ' there still reaches this method's error handler.
        ToolStripButton1.PerformClick()
        ' Exit Sub keeps a successful save from falling through into the error handler.
        Exit Sub
L3:
        ' Rolls back only if the transaction was started and not yet committed. Every write made
        ' in this method is then undone.
        If strans IsNot Nothing Then strans.Rollback()
        ' Shows the error number and message, then closes the connection if it was created.
        MsgBox(Err.Number & " - " & Err.Description)
        If scon IsNot Nothing Then scon.Close()
    End Sub
End Class
