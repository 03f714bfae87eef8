' Edits the salary parts of one employee in empmaster. On load, EmpDebits.LoadEmployees fills
' ComboBoxEdit1. Picking an employee reads that employee's salary type and amounts into the edit
' boxes. NetSalary computes the net from whatever the boxes hold, for both the label and the save.
' Saving writes the parts and that net back for the selected empid.
Imports System.Configuration
Imports System.Data.SqlClient
Public Class SalStructure

    Private Sub SalStructure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FText("Salary Structure")
        ' The combo's items must be LedList objects, since both the lookup and the save cast them
        ' to read ItemData as the empid.
        EmpDebits.LoadEmployees(ComboBoxEdit1)
    End Sub

    ''' <summary>
    ''' Shows the chosen employee's salary parts as empmaster holds them.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is chosen.
        If ComboBoxEdit1.SelectedIndex < 0 Then Exit Sub
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            Dim Cmd As New SqlCommand("SELECT salarytype, basicsalary, da, hra, deductper, deductamt FROM empmaster WHERE empid=@empid", Con)
            Cmd.Parameters.AddWithValue("@empid", CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList).ItemData)
            Using Rdr As SqlDataReader = Cmd.ExecuteReader()
                ' With no matching row, the boxes keep their earlier values and the label below is
                ' computed from those.
                If Rdr.Read() Then
                    ComboBoxEdit2.Text = Rdr("salarytype") & ""
                    ' Appending "" turns a NULL column into empty text, and Val then gives 0.
                    TextEdit1.Text = Val(Rdr("basicsalary") & "") : TextEdit2.Text = Val(Rdr("da") & "") : TextEdit3.Text = Val(Rdr("hra") & "")
                    TextEdit4.Text = Val(Rdr("deductper") & "") : TextEdit5.Text = Val(Rdr("deductamt") & "")
                End If
            End Using
        End Using
        LabelControl8.Text = "Net Salary : " & NetSalary()
    End Sub

    ''' <summary>
    ''' Basic + DA + HRA, less the deduction percent of that total and the deduction amount.
    ''' </summary>
    Private Function NetSalary() As Decimal
        ' Val returns Double, and the sum is converted to Decimal on assignment.
        Dim Gross As Decimal = Val(TextEdit1.Text) + Val(TextEdit2.Text) + Val(TextEdit3.Text)
        ' Only the percentage part is rounded to 2 places. Example: 10000+2000+1000 gives 13000;
        ' at 10% that is 1300, and with an amount of 500 the net is 13000-1300-500 = 11200.
        Return Gross - Math.Round(Gross * Val(TextEdit4.Text) / 100, 2) - Val(TextEdit5.Text)
    End Function

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Only RModify is checked, because this form only updates empmaster rows that already
        ' exist.
        If HaveRight(Me.Name, "RModify") = False Then
            MsgBox("You Have No Rights for this Command..!!", MsgBoxStyle.Information, "NO RIGHTS..!!")
            Exit Sub
        End If
        If ComboBoxEdit1.SelectedIndex < 0 Then
            MsgBox("Please Select EMPLOYEE NAME..!!", MsgBoxStyle.Information, "EMPLOYEE NAME..?!")
            ComboBoxEdit1.Focus()
            Exit Sub
        End If
        ' A negative net is refused, and focus goes to the deduction amount box.
        If NetSalary() < 0 Then
            MsgBox("Deductions are more than the SALARY..!!", MsgBoxStyle.Information, "SALARY..?!")
            TextEdit5.Focus()
            Exit Sub
        End If
        Using Con As New SqlConnection(ConfigurationManager.AppSettings("MyConnectionString"))
            Con.Open()
            ' The same computed net is stored in both the netsalary and salary columns.
            Dim Cmd As New SqlCommand("UPDATE empmaster SET salarytype=@salarytype, basicsalary=@basic, da=@da, hra=@hra, deductper=@deductper, deductamt=@deductamt, netsalary=@netsalary, salary=@netsalary WHERE empid=@empid", Con)
            Cmd.Parameters.AddWithValue("@salarytype", ComboBoxEdit2.Text)
            Cmd.Parameters.AddWithValue("@basic", Val(TextEdit1.Text))
            Cmd.Parameters.AddWithValue("@da", Val(TextEdit2.Text))
            Cmd.Parameters.AddWithValue("@hra", Val(TextEdit3.Text))
            Cmd.Parameters.AddWithValue("@deductper", Val(TextEdit4.Text))
            Cmd.Parameters.AddWithValue("@deductamt", Val(TextEdit5.Text))
            Cmd.Parameters.AddWithValue("@netsalary", NetSalary())
            Cmd.Parameters.AddWithValue("@empid", CType(ComboBoxEdit1.Properties.Items(ComboBoxEdit1.SelectedIndex), LedList).ItemData)
            Cmd.ExecuteNonQuery()
        End Using
        ' The label is refreshed from the boxes just saved.
        LabelControl8.Text = "Net Salary : " & NetSalary()
        MsgBox("Saved Successfully..!!")
    End Sub

End Class
