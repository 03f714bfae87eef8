''' <summary>
''' Picking as a user picks: an entry of a list by its text, a grid row by what one of its cells shows.
''' </summary>
Public Module Picks
    Public Sub Pick(ByVal Box As DevExpress.XtraEditors.ComboBoxEdit, ByVal Text As String)
        For i = 0 To Box.Properties.Items.Count - 1
            If Box.Properties.Items(i).ToString() = Text Then Box.SelectedIndex = i
        Next
    End Sub

    Public Function RowOf(ByVal Grid As DataGridView, ByVal Col As String, ByVal Value As Object) As Integer
        Return Grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) Equals(r.Cells(Col).Value, Value)).Index
    End Function

    ''' <summary>A party of the seeded company (Customer, Supplier, Contractor ...) with its ledger; gives its PartyID.</summary>
    Public Function AddParty(ByVal Name As String, ByVal Type As String) As Integer
        Dim LedgerID = VoucherTests.Ledger(Name, If(Type = "Customer", "Sundry Debtors", "Sundry Creditors"))
        Return CInt(Session.Scalar("INSERT INTO partymast (type, name, partyno, street, area, place, pincode, phone, mobile, fax, email, web, tin, cst, crlimit, active, compid, ledgerid, pricegroup, pan, line, transport, discount, printname, address3, duedays, pricetype, distype) OUTPUT INSERTED.PartyID VALUES (@p0, @p1, '', '2 North St', 'Anna Nagar', 'Chennai', '600040', '', '', '', '', '', '', '', 0, 'True', @p2, @p3, '', '', '', '', 0, '', '', 0, '', 'LESS')",
                                   Type, Name, GeneralSetting.MyCompanyID, LedgerID))
    End Function

    ''' <summary>A ledger under one of the seeded groups by its group name (Service Income, Job Work Expense ...) with its year row, as Ledger Master saves it, made once.</summary>
    Public Function GroupLedger(ByVal Name As String, ByVal Group As String) As Integer
        Dim Found = Session.Scalar("SELECT ledgerid FROM ledgermast WHERE ledgername=@p0 and compid=@p1", Name, GeneralSetting.MyCompanyID)
        If Found IsNot Nothing Then Return CInt(Found)
        Dim ID = CInt(Session.Scalar("INSERT INTO LedgerMast (LedgerName, GroupID, CompID, Reserved, Active, IsDutyTax, DTTax, sortno) OUTPUT INSERTED.LedgerID SELECT @p0, GroupID, @p1, 'False', 'True', 'False', 0, 0 FROM GrpMast WHERE GroupName = @p2 AND CompID = @p1", Name, GeneralSetting.MyCompanyID, Group))
        Session.Scalar("INSERT INTO LedgerMastYear (LedgerID, Year, OpBalance, DrCr, CompID, CurBalance, CurDrCr, IsModified) VALUES (@p0, @p1, 0, 'Cr', @p2, 0, 'Cr', 'True')", ID, CompSetModule.CurAcYear, GeneralSetting.MyCompanyID)
        Return ID
    End Function
End Module
