' Sets up a daily item-usage entry form, handling its load, keyboard, closing and item-lookup
' events. On load, the three table adapters get their connection string from app settings, and the
' date picker is limited to a configured date range. When the item code box gets focus, the item
' grid is shown and refilled by one of four queries. Closing the form, the toolbar exit button and
' a confirmed Escape each dispose the form and then call FlushMemory.
Imports System.Data.OleDb
Imports System.Configuration
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.Data.Filtering



Partial Public Class DailyUsage
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Escape asks for confirmation before closing. Tab is replaced with Keys.None before reaching
    ''' the base handler, so the default dialog handling never gets a Tab key.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            Dim msgg As MsgBoxResult = DevExpress.XtraEditors.XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msgg = MsgBoxResult.Yes Then Me.Dispose() : easyaccount.MemoryManagement.FlushMemory()

        ElseIf keyData = Keys.Tab Then
            keyData = Keys.None
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub DailyUsage_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub



    Private Sub DailyUsage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GeneralSetting.FText("Daily Items Usage Entry")
        ' All three adapters must read the same setting, or lookups would query different
        ' databases.
        Me.TACostCentMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAItemMaster.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")
        Me.TAGodownMast.Connection.ConnectionString = ConfigurationManager.AppSettings("MyConnectionString")

        ' Each bound is formatted with CSDateFormat and parsed back with CDate. CSLastDate must
        ' fall inside these bounds to be accepted as the starting date.
        DateEdit1.Properties.MinValue = CDate(Format(CSFromDate, CSDateFormat))
        DateEdit1.Properties.MaxValue = CDate(Format(CSToDate, CSDateFormat))
        DateEdit1.DateTime = CSLastDate
        DateEdit1.Focus()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        ' When modkey is 2, the date can no longer be changed once item entry begins.
        If modkey = 2 Then
            DateEdit1.Enabled = False
        End If
        DGVItemMaster.Visible = True
        ' The query depends on two things: whether CSUseItemFilter is set and whether the box is
        ' blank. For example, with the filter on and "AB" typed, FillByFItemCodeLike runs with
        ' "AB" and "Daily Usage" passed twice. A query error is shown in a message box, and the
        ' grid keeps its current rows.
        If CSUseItemFilter = False Then
            If Trim(TextEdit1.Text) = "" Then
                Try
                    TAItemMaster.FillByItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            Else
                Try
                    TAItemMaster.FillByItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit1.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            If Trim(TextEdit1.Text) = "" Then
                Try
                    TAItemMaster.FillByFItemCode(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, "Daily Usage", "Daily Usage")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    TAItemMaster.FillByFItemCodeLike(Me.EasyaccountDataSet.ItemMaster, MyCompanyID, CurAcYear, TextEdit1.Text, "Daily Usage", "Daily Usage")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' Each typed character is replaced by TCase's result, which is computed from the character
        ' and the box's current text.
        e.KeyChar = TCase(e.KeyChar, TextEdit1.Text)
    End Sub

End Class
