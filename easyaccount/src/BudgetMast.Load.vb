' Form event handlers for the budget master screen. Focusing either text box shows its lookup grid
' and refills it, unfiltered when the box is blank and filtered by the typed text otherwise. Key
' presses in both boxes are rewritten by CurBalance.TCase. Closing the form, or confirming the
' Escape prompt, disposes it and then calls MemoryManagement.FlushMemory.
#Region "All Imports"
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
#End Region

Partial Public Class BudgetMast
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Each tick flips the label's visibility, so it blinks with a period of two timer intervals.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ToolStripStatusLabel1.Visible = False Then
            ToolStripStatusLabel1.Visible = True
        Else
            ToolStripStatusLabel1.Visible = False
        End If
    End Sub

    Private Sub BudgetMast_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed once closing has finished, and memory is flushed right after.
    End Sub

    Private Sub BudgetMast_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
        MemoryManagement.FlushMemory()
    End Sub

    Private Sub BudgetMast_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = GeneralSetting.FText("Budget Master")
    End Sub

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Tab is turned into Keys.None before the base class sees it, so it never gets the base
        ' dialog-key handling.
        If (keyData = Keys.Tab) Then
            keyData = Keys.None
        ElseIf (keyData = Keys.Escape) Then
            ' Answering No leaves the form open, and the key still reaches the base handler
            ' whatever the answer.
            Select Case XtraMessageBox.Show("Are You Sure to EXIT..?", "Exit..?!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case MsgBoxResult.Yes
                    Me.Dispose()
                    MemoryManagement.FlushMemory()
            End Select
        End If
        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Private Sub TextEdit1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.GotFocus
        DGVGenGrp.Visible = True
        ' Trim makes a whitespace-only box count as empty, but the filtered query gets the
        ' untrimmed text. A query error only shows a message and leaves the grid visible.
        If Trim(TextEdit1.Text) = "" Then
            Try
                FillByAllGroup()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                FillByAllGroupLike(TextEdit1.Text)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TextEdit1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit1.KeyPress
        ' The typed character is replaced by whatever TCase returns for it and the box's current
        ' text.
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit1.Text)
    End Sub
    Private Sub TextEdit2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit2.GotFocus
        CostCentMastDataGridView.Visible = True
        If Trim(TextEdit2.Text) = "" Then
            Try
                ' Both cost-centre queries are limited to GeneralSetting.MyCompanyID.
                Me.TACostCentMast.FillByCostCentre(Me.EasyaccountDataSet11.CostCentMast, GeneralSetting.MyCompanyID)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            Try
                Me.TACostCentMast.FillByCostCentreLike(Me.EasyaccountDataSet11.CostCentMast, TextEdit2.Text, GeneralSetting.MyCompanyID)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    Private Sub TextEdit2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit2.KeyPress
        e.KeyChar = CurBalance.TCase(e.KeyChar, TextEdit2.Text)
    End Sub

End Class
