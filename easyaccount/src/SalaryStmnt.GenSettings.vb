' Confirms exit of the salary statement form on Escape and loads the first row of the genoptions
' table into form-level salary settings. ProcessDialogKey suppresses Tab and asks before disposing
' the form. LoadSalaryGenSetting derives MonthDays from the date in DateEdit1, so that date must
' be set before it runs.
Imports System.ComponentModel.Design
Imports System.Data.SqlClient
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel.TypeDescriptor
Imports DevExpress.XtraEditors.Repository
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class SalaryStmnt
    Inherits DevExpress.XtraEditors.XtraForm


    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        ' Tab becomes Nothing before the base handler sees it, so Tab never moves focus between
        ' controls.
        If keyData = Keys.Tab Then keyData = Nothing

        'EXIT
        If keyData = Keys.Escape Then
            Dim result2 As Microsoft.VisualBasic.MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", Windows.Forms.MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' On No the form stays open and Escape is passed on to the base handler unchanged.
            If result2 = MsgBoxResult.Yes Then
                Me.Dispose()
                MemoryManagement.FlushMemory()
            End If
        End If


        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub LoadSalaryGridColumns()

    End Sub


#Region "LOAD/SAVE---GENERAL SETTINGS"
    Private Sub LoadSalaryGenSetting()
        Dim ConnectionString As String = System.Configuration.ConfigurationManager.AppSettings("MyConnectionString")
        Using mysalgenoptionscon As New SqlClient.SqlConnection(ConnectionString)
            mysalgenoptionscon.Open()

            Dim mysalgenoptionsrdr As SqlDataReader
            Dim mysalgenoptionscon1 As SqlCommand = New SqlCommand("SELECT * FROM genoptions", mysalgenoptionscon)

            ' CloseConnection ties the connection's lifetime to the reader, and the Using block
            ' also disposes the connection on exit.
            mysalgenoptionsrdr = mysalgenoptionscon1.ExecuteReader(CommandBehavior.CloseConnection)

            With mysalgenoptionsrdr
                If .HasRows = True Then
                    ' Only the first row is read. If genoptions is empty, none of the settings
                    ' below are assigned and they keep their previous values.
                    .Read()

                    'MODIFY MONTHDAYS IF 30 DAYS SALARY
                    If .Item("is30dayssalary") = True Then
                        MonthDays = 30
                    Else
                        ' Uses the calendar length of DateEdit1's month, for example 29 for a
                        ' February in a leap year.
                        MonthDays = DateTime.DaysInMonth(Year(DateEdit1.DateTime), Month(DateEdit1.DateTime))
                    End If

                    'MODIFY WEEKDAYS
                    IncludeWeekOff = .Item("isincludesundaysinsalary")
                    SalCutOffDate = .Item("cutoffdate")

                    CancelEmpWeekHoliOff = .Item("cancelweekoff")
                    PaidEmpWeekOff = .Item("paidweekoff")
                    ApplyOT = .Item("applyot")
                    AddOTSalary = .Item("addotinsalary")
                End If
            End With
        End Using
    End Sub
#End Region
#Region "LOAD/SAVE---MASTER SETTINGS"
#End Region
End Class
