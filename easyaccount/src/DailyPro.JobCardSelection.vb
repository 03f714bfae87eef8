' Handles keyboard picks from the popup lookup grids that fill the current row of DataGridView1 on
' the DailyPro form. The shared GridPos value decides which column the job card popup is serving.
' With 1, it copies a party reference and moves to the lot cell. With 2, it copies lot, item and
' job card fields, shows the item's stock, then reads the company's Itemmaster row to fill the
' unit fields and the quantity mask. Typing in ComboBoxEdit21 refills the godown list, and a pick
' from that list writes the godown into the row and moves to a next cell chosen by unit type.
Imports System.Data.SqlClient
Imports System.Math
Imports easyaccount.CurStockFunctions
Imports easyaccount.SingleStock
Imports easyaccount.CompSetModule

Partial Public Class DailyPro
    Inherits DevExpress.XtraEditors.XtraForm

	Private Sub JobCardInfoDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles JobCardInfoDataGridView.KeyDown
		' Only Enter or Tab act, and other keys leave both grids untouched. The value comes from
		' JobCardInfoDataGridView's current row and goes into DataGridView1's current row, so both
		' rows must exist.
		If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
			Dim StrConn, myquery As String
			Dim MyAdapter As SqlDataReader

			If GridPos = 1 Then ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
				With DataGridView1
					TextEdit1.Text = JobCardInfoDataGridView.Item("partyrefnocol1", JobCardInfoDataGridView.CurrentRow.Index).Value
					.Item("partyrefnocol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("partyrefnocol1", JobCardInfoDataGridView.CurrentRow.Index).Value
					.CurrentCell = .Item("lotcol", .CurrentRow.Index)
				End With

				' Timer1 is stopped and the status label hidden after a GridPos 1 or 2 pick,
				' including the not-found path below.
				Me.Timer1.Enabled = False
				Me.ToolStripStatusLabel1.Visible = False
			End If

			If GridPos = 2 Then ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
				With DataGridView1

					TextEdit2.Text = JobCardInfoDataGridView.Item("lotcol1", JobCardInfoDataGridView.CurrentRow.Index).Value
					.Item("lotcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("lotcol1", JobCardInfoDataGridView.CurrentRow.Index).Value
					.Item("itemnamecol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemnamecol1", JobCardInfoDataGridView.CurrentRow.Index).Value
					.Item("itemcodecol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemcodecol1", JobCardInfoDataGridView.CurrentRow.Index).Value
					.Item("itemidcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("itemidcol1", JobCardInfoDataGridView.CurrentRow.Index).Value
					.Item("jobcardidcol", .CurrentRow.Index).Value = JobCardInfoDataGridView.Item("jobcardidcol1", JobCardInfoDataGridView.CurrentRow.Index).Value

					' Stock text comes from one of two stock helpers. The multi-stock one takes
					' item id, name and CSToDate, and the single-stock one takes name and code.
					If Not IsSingleStkSystem Then
						LabelControl29.Text = GetCurStock(.Item("itemidcol", .CurrentRow.Index).Value, .Item("itemnamecol", .CurrentRow.Index).Value, CSToDate, False)
					Else
						LabelControl29.Text = GetSingleItemStock(DataGridView1.Item("itemnamecol", DataGridView1.CurrentRow.Index).Value, DataGridView1.Item("itemcodecol", DataGridView1.CurrentRow.Index).Value, False)
					End If

					JobCardInfoDataGridView.Visible = False

					StrConn = System.Configuration.ConfigurationManager.AppSettings.Item("MyConnectionString")
					Using MyConnection As New SqlConnection(StrConn)
						MyConnection.Open()
						With DataGridView1
							' The lookup must match id, code, name and company together, so the
							' values copied from the job card must agree exactly with Itemmaster.
							' Any mismatch falls to the error branch.
							myquery = "SELECT * FROM Itemmaster WHERE itemid=@itemid and itemcode=@itemcode and itemname=@itemname and  CompID =@compid"
							Dim MyCommand As New SqlCommand(myquery, MyConnection)
							MyCommand.Parameters.AddWithValue("@itemid", .Item("itemidcol", .CurrentRow.Index).Value)
							MyCommand.Parameters.AddWithValue("@itemcode", .Item("itemcodecol", .CurrentRow.Index).Value)
							MyCommand.Parameters.AddWithValue("@itemname", .Item("itemnamecol", .CurrentRow.Index).Value)
							MyCommand.Parameters.AddWithValue("@compid", MyCompanyID)
							MyAdapter = MyCommand.ExecuteReader
							If MyAdapter.HasRows Then
								MyAdapter.Read()

								' Example: olditemidcol 12, itemidcol 15 and a godidcol holding
								' only spaces gives godidcol 0 and an empty godnamecol. A godown
								' that is already set is kept, even when the item changes.
								If .Item("olditemidcol", .CurrentRow.Index).Value <> .Item("itemidcol", .CurrentRow.Index).Value Then  '----clear godown at item change---
									If Trim(.Item("godidcol", .CurrentRow.Index).Value) = "" Then
										.Item("godidcol", .CurrentRow.Index).Value = 0
										.Item("godnamecol", .CurrentRow.Index).Value = ""
									End If
								End If

								' Unit fields come straight from the Itemmaster row. unittypecol
								' later decides where the godown pick sends the cursor.
								.Item("qtyunitcol", .CurrentRow.Index).Value = MyAdapter.Item("purper")
								.Item("mainunitcol", .CurrentRow.Index).Value = MyAdapter.Item("mainunit")
								.Item("innerunitcol", .CurrentRow.Index).Value = MyAdapter.Item("innerunit")
								.Item("unitnoscol", .CurrentRow.Index).Value = MyAdapter.Item("unitnos")
								.Item("decplacecol", .CurrentRow.Index).Value = MyAdapter.Item("decimal")
								.Item("unittypecol", .CurrentRow.Index).Value = MyAdapter.Item("unittype")

								TextEdit3.Properties.Mask.EditMask = TextMask(MyAdapter.Item("decimal"))
							Else
								MsgBox("Please RESTORE THIS ITEM AGAIN IN ITEM MASTER..!!", MsgBoxStyle.Critical, "CURREPT IN ITEM MASTER..!?")

								' The cursor returns to the item name cell so another item can be
								' chosen. Exit Sub inside Using still disposes the connection, but
								' the popup stays hidden and the copied item fields stay in the
								' row.
								DataGridView1.CurrentCell = DataGridView1.Item("itemnameCol", DataGridView1.CurrentRow.Index)
								Me.Timer1.Enabled = False
								Me.ToolStripStatusLabel1.Visible = False

								Exit Sub
							End If
						End With
					End Using
					Me.Timer1.Enabled = False
					Me.ToolStripStatusLabel1.Visible = False

					' After a found item, quantity is the next entry.
					.CurrentCell = .Item("qtycol", .CurrentRow.Index)

				End With
				Me.Timer1.Enabled = False
				Me.ToolStripStatusLabel1.Visible = False
			End If
		End If
	End Sub

	Private Sub ComboBoxEdit21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBoxEdit21.KeyPress
		' Each typed character is replaced by what TCase returns for that character and the box's
		' current text.
		e.KeyChar = TCase(e.KeyChar, ComboBoxEdit21.Text)
	End Sub
	Private Sub ComboBoxEdit21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit21.TextChanged
		GodownMastDataGridView.Visible = True
		' Blank or whitespace-only text loads every godown of the company. Otherwise the untrimmed
		' text is passed to FillByGodownLike. A failed fill only shows the error message and
		' leaves the grid visible.
		If Trim(ComboBoxEdit21.Text) = "" Then
			Try
				Me.TAGodownMast.FillByGodown(EasyaccountDataSet1.GodownMast, MyCompanyID)
			Catch ex As System.Exception
				MsgBox(ex.Message)
			End Try
		Else
			Try
				Me.TAGodownMast.FillByGodownLike(EasyaccountDataSet1.GodownMast, MyCompanyID, ComboBoxEdit21.Text)
			Catch ex As System.Exception
				MsgBox(ex.Message)
			End Try
		End If
	End Sub

	Private Sub GodownMastDataGridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GodownMastDataGridView.KeyDown
		If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
			With DataGridView1
				' With no rows, the key does nothing and the popup stays open.
				If GodownMastDataGridView.RowCount > 0 Then
					ComboBoxEdit21.Text = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value
					.Item("godidcol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownidcol", GodownMastDataGridView.CurrentRow.Index).Value
					.Item("godnamecol", .CurrentRow.Index).Value = GodownMastDataGridView.Item("godownnamecol", GodownMastDataGridView.CurrentRow.Index).Value

					' Example: a unittypecol of "Multiple" moves the cursor to qtyunitcol so a
					' unit can be chosen. Any other value skips to jobcompletecol.
					If .Item("unittypecol", .CurrentRow.Index).Value = "Multiple" Then
						.CurrentCell = .Item("qtyunitcol", .CurrentRow.Index)
					Else
						.CurrentCell = .Item("jobcompletecol", .CurrentRow.Index)
					End If

					GroupControl5.Visible = False
					GodownMastDataGridView.Visible = False
				End If
			End With
		End If
	End Sub

	Private Sub TextEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit3.EditValueChanged

	End Sub

	Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

	End Sub

End Class
