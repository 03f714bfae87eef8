' Supports the duty/tax and party sections of the ledger form. Typing in TextEdit10 reloads a
' lookup grid chosen by the duty type in ComboBoxEdit6. Pressing Enter or Tab in that grid copies
' the chosen row's name, rate, method and id into the form, then hides the grid. Validating keeps
' the cursor in TextEdit10 until the current type's grid has rows and the text is not blank. The
' other handlers move focus on Enter/Tab, open combo popups on focus, load a party row into the
' address fields and build the price group list from the party type.
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports System.Configuration
Imports DevExpress.XtraEditors
Partial Public Class LedgerMast
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on every text change, so the grid is refilled after each keystroke. For the types that
    ''' have a grid, that grid is made visible, then filled in one of two ways. Text that is blank
    ''' after Trim loads the full list for the type. Any other text goes to the matching Like query
    ''' untrimmed, spaces included. A failed fill only shows the exception message, and the handler
    ''' then returns. For "FBT" and "Other Duty" no grid is shown and nothing is loaded.
    ''' </summary>
    Private Sub TextEdit10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit10.TextChanged
        If ComboBoxEdit6.Text = "VAT" Then
            VATMastQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    ' VAT and CST share the VATMastQuery table and its grid and differ only in the
                    ' type argument. Example: blank text with type "VAT" loads every VAT row;
                    ' typing "5" under "CST" calls the Like fill with "5" and "CST".
                    Me.TAVATMastQuery.FillByVATDescType(Me.EasyaccountDataSet.VATMastQuery, "VAT")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAVATMastQuery.FillByVATDescTypeLike(Me.EasyaccountDataSet.VATMastQuery, TextEdit10.Text, "VAT")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "CST" Then
            VATMastQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TAVATMastQuery.FillByVATDescType(Me.EasyaccountDataSet.VATMastQuery, "CST")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAVATMastQuery.FillByVATDescTypeLike(Me.EasyaccountDataSet.VATMastQuery, TextEdit10.Text, "CST")
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "Service Tax" Then
            STMastQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TASTMastQuery.FillBySTName(Me.EasyaccountDataSet.STMastQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TASTMastQuery.FillBySTNameLike(Me.EasyaccountDataSet.STMastQuery, TextEdit10.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "TDS" Then
            TDSCatQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TATDSCatQuery.FillByTDSCat(Me.EasyaccountDataSet.TDSCatQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TATDSCatQuery.FillByTDSCatLike(Me.EasyaccountDataSet.TDSCatQuery, TextEdit10.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "TCS" Then
            TCSCatQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TATCSCatQuery.FillByTCSCat(Me.EasyaccountDataSet.TCSCatQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TATCSCatQuery.FillByTCSCatLike(Me.EasyaccountDataSet.TCSCatQuery, TextEdit10.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "Excise" Then
            ExciseMastQueryDataGridView.Visible = True
            If Trim(TextEdit10.Text) = "" Then
                Try
                    Me.TAExciseMastQuery.FillByExciseDuty(Me.EasyaccountDataSet.ExciseMastQuery)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                Try
                    Me.TAExciseMastQuery.FillByExciseDutyLike(Me.EasyaccountDataSet.ExciseMastQuery, TextEdit10.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            End If
        ElseIf ComboBoxEdit6.Text = "FBT" Then
        ElseIf ComboBoxEdit6.Text = "Other Duty" Then
        End If
    End Sub

    ''' <summary>
    ''' Cancelling the event keeps focus in TextEdit10. For the grid-backed types, leaving is
    ''' allowed only when the text is not blank and the matching grid has at least one row. RowCount
    ''' reflects the last fill done by TextChanged, so a search that matched nothing blocks leaving.
    ''' "Other Duty" has no grid and needs only non-blank text; "FBT" and any other type are not
    ''' checked.
    ''' </summary>
    Private Sub TextEdit10_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TextEdit10.Validating
        If ComboBoxEdit6.Text = "VAT" Then
            If VATMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit10.Text) = "" Then
                e.Cancel = True
                TextEdit10.Focus()
            End If
        ElseIf ComboBoxEdit6.Text = "CST" Then
            If VATMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit10.Text) = "" Then
                e.Cancel = True
                TextEdit10.Focus()
            End If
        ElseIf ComboBoxEdit6.Text = "Service Tax" Then
            If STMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit10.Text) = "" Then
                e.Cancel = True
                TextEdit10.Focus()
            End If
        ElseIf ComboBoxEdit6.Text = "TDS" Then
            If TDSCatQueryDataGridView.RowCount <= 0 Or Trim(TextEdit10.Text) = "" Then
                e.Cancel = True
                TextEdit10.Focus()
            End If
        ElseIf ComboBoxEdit6.Text = "TCS" Then
            If TCSCatQueryDataGridView.RowCount <= 0 Or Trim(TextEdit10.Text) = "" Then
                e.Cancel = True
                TextEdit10.Focus()
            End If
        ElseIf ComboBoxEdit6.Text = "Excise" Then
            If ExciseMastQueryDataGridView.RowCount <= 0 Or Trim(TextEdit10.Text) = "" Then
                e.Cancel = True
                TextEdit10.Focus()
            End If
        ElseIf ComboBoxEdit6.Text = "FBT" Then
        ElseIf ComboBoxEdit6.Text = "Other Duty" Then
            If Trim(TextEdit10.Text) = "" Then
                e.Cancel = True
                TextEdit10.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The TDS grid serves two screens, and which panel is visible decides where the chosen row
    ''' goes. PanelTDSTCS is tested first, so it wins if both panels are visible; if neither is
    ''' visible the key does nothing. Both branches put the row's TDS id into DutyTaxID and reset
    ''' TextEdit11 to "0.00" instead of taking a rate from the grid.
    ''' </summary>
    Private Sub TDSCatQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDSCatQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With TDSCatQueryDataGridView
                If PanelTDSTCS.Visible = True Then
                    ' In the TDS panel the category and section code fill the two combos, and the
                    ' id is also shown in LabelControl1.
                    ComboBoxEdit11.Text = .Item("tdscatCol", .CurrentRow.Index).Value
                    ComboBoxEdit12.Text = .Item("sectioncodeCol", .CurrentRow.Index).Value
                    LabelControl1.Text = .Item("tdsidcol", .CurrentRow.Index).Value
                    TextEdit11.Text = "0.00"
                    DutyTaxID.Text = .Item("tdsidcol", .CurrentRow.Index).Value            'tax id set with gridview tdsid
                    CheckEdit5.Focus()
                    TDSCatQueryDataGridView.Visible = False
                    DxErrorProvider1.ClearErrors()
                    ' Every grid pick ends the same way: the grid is hidden, DxErrorProvider1
                    ' errors are cleared, Timer1 is stopped and the status label is hidden.
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                ElseIf PanelDutyTax.Visible = True Then
                    ' In the duty panel the category becomes the duty name. Label33 and TextEdit11
                    ' are then shown and enabled so the user can type the rate, which starts at
                    ' "0.00".
                    TextEdit10.Text = .Item("tdscatCol", .CurrentRow.Index).Value
                    TextEdit11.Text = "0.00"
                    ComboBoxEdit7.Text = ""
                    DutyTaxID.Text = .Item("tdsidcol", .CurrentRow.Index).Value
                    Label33.Visible = True
                    TextEdit11.Enabled = True       'enable dutytaxrate field
                    TextEdit11.Visible = True       'enable dutytaxrate field
                    TextEdit11.Focus()
                    TDSCatQueryDataGridView.Visible = False
                    DxErrorProvider1.ClearErrors()
                    Timer1.Enabled = False
                    ToolStripStatusLabel1.Visible = False
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' A TCS pick copies only the category name and id, and resets the rate to "0.00". Focus jumps
    ''' straight to TextEdit2, skipping the rate field and ComboBoxEdit7.
    ''' </summary>
    Private Sub TCSCatQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TCSCatQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With TCSCatQueryDataGridView
                TextEdit10.Text = .Item("tcscatCol", .CurrentRow.Index).Value
                TextEdit11.Text = "0.00"
                ' TCS carries no calculation method, so the method is cleared.
                ComboBoxEdit7.Text = ""
                DutyTaxID.Text = .Item("tcsidcol", .CurrentRow.Index).Value
                TextEdit2.Focus()
                TCSCatQueryDataGridView.Visible = False
                DxErrorProvider1.ClearErrors()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unlike TDS and TCS, an Excise pick takes its rate and calculation method from the grid row.
    ''' </summary>
    Private Sub ExciseMastQueryDataGridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ExciseMastQueryDataGridView.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            With ExciseMastQueryDataGridView
                TextEdit10.Text = .Item("excisedutyCol", .CurrentRow.Index).Value
                ' The rate is formatted with the CSGenDecNos format string. Example: if that
                ' string were "0.00", a stored 12.5 would show as "12.50".
                TextEdit11.Text = Format(.Item("extaxCol", .CurrentRow.Index).Value, CSGenDecNos)
                ComboBoxEdit7.Text = .Item("calcmethodCol", .CurrentRow.Index).Value
                DutyTaxID.Text = .Item("exciseidcol", .CurrentRow.Index).Value
                ' Because ComboBoxEdit7 opens its popup on focus, the method list appears at once.
                ' Enter or Tab there then moves on to TextEdit2.
                ComboBoxEdit7.Focus()                       'set focus on Cal Method
                ExciseMastQueryDataGridView.Visible = False
                DxErrorProvider1.ClearErrors()
                Timer1.Enabled = False
                ToolStripStatusLabel1.Visible = False
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opening the list on focus lets a keyboard user pick a method without pressing a key first.
    ''' </summary>
    Private Sub ComboBoxEdit7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.GotFocus
        ComboBoxEdit7.ShowPopup()
    End Sub

    Private Sub ComboBoxEdit7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBoxEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            TextEdit2.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Pressing Enter or Tab shows GroupControl5 and moves to SimpleButton1, whether or not the box
    ''' is checked.
    ''' </summary>
    Private Sub CheckEdit1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            GroupControl5.Visible = True
            SimpleButton1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' SelectNextControl arguments: move forward, include controls whose TabStop is off, search
    ''' nested containers, and do not wrap past the last control. The other check boxes and
    ''' PopupContainerEdit10 below use the same call, so Enter works like Tab.
    ''' </summary>
    Private Sub CheckEdit3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(CheckEdit3, True, False, True, False)
        End If
    End Sub

    Private Sub CheckEdit7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(CheckEdit7, True, False, True, False)
        End If
    End Sub

    ''' <summary>
    ''' A checked box opens PanelTDSTCS for TDS entry; an unchecked box just moves on like the other
    ''' check boxes.
    ''' </summary>
    Private Sub CheckEdit8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            If CheckEdit8.Checked = True Then
                ' Only when both CSTaxEnableTCS and TCSTax are True, CheckEdit9 is unchecked and
                ' hidden, so it cannot stay ticked alongside TDS.
                If CSTaxEnableTCS = True Then
                    If TCSTax = True Then
                        CheckEdit9.Checked = False
                        CheckEdit9.Visible = False
                    End If
                End If
                ' These two labels are set to their TDS captions each time the panel opens.
                Label42.Text = "Deductee Type"
                Label39.Text = "TDS Lower Rate %"
                PanelTDSTCS.Visible = True
                PanelTDSTCS.BringToFront()
                ' The panel sits 25 pixels below the check box and is centred across
                ' GroupControl2. Example: a width of 601 and a panel of 400 give 100.5, and
                ' assigning that to the Integer Left rounds half to even, giving 100.
                PanelTDSTCS.Top = CheckEdit8.Top + 25
                PanelTDSTCS.Left = (GroupControl2.Width - PanelTDSTCS.Width) / 2
                ComboBoxEdit11.Focus()
            Else
                Me.SelectNextControl(CheckEdit8, True, False, True, False)
            End If
        End If
    End Sub

    Private Sub CheckEdit9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit9.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(CheckEdit9, True, False, True, False)
        End If
    End Sub

    Private Sub CheckEdit10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(CheckEdit10, True, False, True, False)
        End If
    End Sub

    Private Sub CheckEdit11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit11.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(CheckEdit11, True, False, True, False)
        End If
    End Sub

    Private Sub CheckEdit13_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckEdit13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(CheckEdit13, True, False, True, False)
        End If
    End Sub

    Private Sub PopupContainerEdit10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PopupContainerEdit10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.SelectNextControl(PopupContainerEdit10, True, False, True, False)
        End If
    End Sub

    Private Sub TextEdit9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit9.KeyPress
        ' Each typed character is replaced by whatever TCase returns for that character and the
        ' text typed so far. TextEdit10 below is handled the same way.
        e.KeyChar = TCase(e.KeyChar, TextEdit9.Text)
    End Sub

    Private Sub TextEdit10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextEdit10.KeyPress
        e.KeyChar = TCase(e.KeyChar, TextEdit10.Text)
    End Sub

    ''' <summary>
    ''' Reads the partymast row whose name equals the trimmed TextEdit30 text for the current
    ''' LedgerID and company, and copies its columns into the party fields. Only the first row read
    ''' is used. If no row matches, every field, including PartyID, keeps its previous value. The
    ''' function always returns Nothing, so callers use it only for these side effects.
    ''' </summary>
    Private Function LoadParty() As Object
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")

        Using connection As New SqlConnection(connectionString)
            connection.Open()
            ' The name goes in as a parameter, while LedgerID and the numeric Val of MyCompanyID
            ' are joined into the text. Example: a MyCompanyID of "12" becomes 12.
            Dim SQLString As String = "SELECT * FROM partymast WHERE name=@name and ledgerid=" & LedgerID & " and compid=" & Val(MyCompanyID)
            Dim cmd As New SqlCommand(SQLString, connection)
            cmd.Parameters.AddWithValue("@name", Trim(TextEdit30.Text))
            Dim dataReader As SqlDataReader = cmd.ExecuteReader

            If dataReader.HasRows Then
                dataReader.Read()
                With dataReader
                    'setting type
                    ComboBoxEdit5.Properties.Items.Clear()
                    If .Item("type") = "Customer" Or .Item("type") = "Job Work" Then
                        ComboBoxEdit5.Properties.Items.Add("Customer")
                        ComboBoxEdit5.Properties.Items.Add("Job Work")
                    ElseIf .Item("type") = "Supplier" Or .Item("type") = "Contractor" Then
                        ComboBoxEdit5.Properties.Items.Add("Supplier")
                        ComboBoxEdit5.Properties.Items.Add("Contractor")
                    End If
                    ComboBoxEdit5.Text = .Item("type")
                    TextEdit28.Text = .Item("partyno")          'new party no
                    TextEdit32.Text = .Item("printname")         'display name for print
                    TextEdit21.Text = .Item("street")             'address1
                    TextEdit22.Text = .Item("area")              'address2
                    TextEdit33.Text = .Item("address3")             'address3
                    TextEdit26.Text = .Item("place")              'place or city
                    TextEdit27.Text = .Item("pincode")             'pincode
                    TextEdit5.Text = .Item("phone")              'phone no
                    TextEdit14.Text = .Item("mobile")             'mobile no
                    TextEdit16.Text = .Item("fax")               'fax no
                    TextEdit17.Text = .Item("email")             'email
                    TextEdit18.Text = .Item("web")               'website
                    TextEdit4.Text = .Item("tin")                'Tin no
                    TextEdit13.Text = .Item("cst")                'CST no
                    ' Credit limit and discount use the same CSGenDecNos format as the duty rate.
                    TextEdit15.Text = Format(.Item("crlimit"), CSGenDecNos)               'credit limit of customers

                    ' PartyID is set only here, when a matching row was found.
                    PartyID = .Item("partyid")      'set after loading party

                    ComboBoxEdit10.Text = .Item("pricegroup") 'price group

                    TextEdit29.Text = .Item("pan")
                    ComboBoxEdit13.Text = .Item("line")
                    ComboBoxEdit1.Text = .Item("transport")
                    TextEdit31.Text = Format(.Item("discount"), CSGenDecNos)
                    TextEdit38.Text = .Item("duedays")
                    ComboBoxEdit9.Text = .Item("distype")
                    ComboBoxEdit14.Text = .Item("pricetype")

                End With
            End If
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Shows the type list as soon as the combo gets focus.
    ''' </summary>
    Private Sub ComboBoxEdit5_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit5.GotFocus
        ComboBoxEdit5.ShowPopup()
    End Sub

    ''' <summary>
    ''' Rebuilds the price group list each time the combo gets focus, then opens it. "None" is
    ''' always the first entry, followed by each group name once, because of GROUP BY. Customer and
    ''' Job Work read salespricegroup; every other type, including a blank one, reads purpricegroup.
    ''' Example: "Contractor" lists purchase groups. The current text is not cleared, so a loaded
    ''' value stays shown.
    ''' </summary>
    Private Sub ComboBoxEdit10_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit10.GotFocus
        Dim connectionString As String = ConfigurationManager.AppSettings("MyConnectionString")
        Using connection As New SqlConnection(connectionString)
            connection.Open()
            Dim SQLString As String = ""
            If ComboBoxEdit5.Text = "Customer" Or ComboBoxEdit5.Text = "Job Work" Then
                SQLString = "SELECT groupname FROM salespricegroup WHERE CompID =" & MyCompanyID & " GROUP BY groupname"
            ElseIf ComboBoxEdit5.Text = "Supplier" Then
                SQLString = "SELECT groupname FROM purpricegroup WHERE CompID =" & MyCompanyID & " GROUP BY groupname"
            ElseIf ComboBoxEdit5.Text = "Contractor" Then
                SQLString = "SELECT groupname FROM purpricegroup WHERE CompID =" & MyCompanyID & " GROUP BY groupname"
            Else
                SQLString = "SELECT groupname FROM purpricegroup WHERE CompID =" & MyCompanyID & " GROUP BY groupname"
            End If
            Dim cmd As New SqlCommand(SQLString, connection)
            Dim dataReader As SqlDataReader = cmd.ExecuteReader

            ' The items are cleared before "None" is added, so repeated focus does not pile up
            ' duplicate entries.
            ComboBoxEdit10.Properties.Items.Clear()
            ComboBoxEdit10.Properties.Items.Add("None")
            If dataReader.HasRows Then
                Do While dataReader.Read()
                    With dataReader
                        ComboBoxEdit10.Properties.Items.Add(.Item("groupname"))
                    End With
                Loop
            End If
        End Using
        ComboBoxEdit10.ShowPopup()
    End Sub

End Class
