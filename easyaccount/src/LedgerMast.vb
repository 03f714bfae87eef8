' Declares a Windows Forms window that is built mostly from DevExpress editors, with labels, text,
' combo, date and check editors spread over two tab pages. It also holds a picture box and a file
' dialog. Alongside the controls it keeps private working fields: several integer IDs, tax-related
' Boolean flags and a focus-tracking string. These fields are shared by every method of one form
' instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class LedgerMast
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these controls are declared WithEvents, handlers can attach through Handles clauses.
    ''' If a different control is assigned to one of these fields, those handlers move to the new
    ''' control.
    ''' </summary>
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents EmpPanel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ComboBoxEdit15 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit43 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit16 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents DateEdit2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents TextEdit44 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents DateEdit1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit46 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit48 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CheckEdit12 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit49 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CheckEdit14 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents DateEdit3 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit50 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit51 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit52 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit53 As DevExpress.XtraEditors.TextEdit
    ''' <summary>
    ''' The dialog is a form-level field, so one instance is reused each time it is shown and keeps
    ''' its last settings between uses.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    ''' <summary>
    ''' Fields declared with Dim at class level are Private to this form. The Integer fields start
    ''' at 0 and the Boolean fields at False, so a zero ID or a False flag is indistinguishable from
    ''' one that was never assigned.
    ''' </summary>
    Dim GrpID As Integer
    Dim ObjTop As Integer
    Dim LedgerID As Integer
    Dim IsSVat As Boolean
    Dim TDSTax As Boolean
    Dim TCSTax As Boolean
    ''' <summary>
    ''' Starts as Nothing; VB's = operator treats Nothing as equal to "", so a comparison with ""
    ''' holds both before and after an empty assignment.
    ''' </summary>
    Dim FocusFrom As String
    Dim IsDutyTaxLedger As Boolean 'Flag To Indicate That Duty Tax Ledger is selected
    Dim ReLoad As Boolean
    Dim IsDTSalesTax As Boolean
    Dim PartyID As Integer
End Class
