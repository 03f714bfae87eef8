Imports easyaccount
Public Class DbgP3
    <Fact>
    Public Sub Dbg()
        Dim Log As New System.Collections.Generic.List(Of String)
        Ui.Run(Sub()
                   Session.SignIn()
                   Dim EmpID = CInt(Session.Scalar("INSERT INTO empmaster (compid, empname, empcode, designation, active, slno) OUTPUT INSERTED.EmpID VALUES (@p0, 'Anil', 'E7', 'Clerk', 'True', 7)", GeneralSetting.MyCompanyID))
                   Dim F = Session.Forms.EmpSort
                   F.Show()
                   Log.Add("rows=" & F.DataGridView1.RowCount & " id=" & EmpID & " grididcol=" & CStr(F.DataGridView1.Item("EmpIDCol", 0).Value))
                   F.DataGridView1.Item("SortNoCol", 0).Value = "3"
                   F.SimpleButton1.PerformClick()
                   Log.Add("shown=" & String.Join("|", Ui.Shown))
                   Log.Add("slno=" & CStr(Session.Scalar("SELECT slno FROM empmaster WHERE empid=@p0", EmpID)))
                   Dim D = Session.Forms.EmpDebits
                   D.Show()
                   Log.Add("items=" & D.ComboBoxEdit1.Properties.Items.Count)
                   D.ComboBoxEdit1.SelectedIndex = 0
                   Log.Add("sel=" & D.ComboBoxEdit1.SelectedIndex & " text=" & D.ComboBoxEdit1.Text)
               End Sub)
        IO.File.WriteAllLines("/tmp/p3/dbg.txt", Log)
    End Sub
End Class
