Imports DevExpress.XtraEditors
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports easyaccount.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AcCashPayment
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RefNoCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillNameCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SubTotalCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillAmountCol As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BillIDCol As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Class-level Dim fields are Private and belong to each form instance, so a new form starts
    ''' again from these values. The explicit zero and False values equal the type defaults.
    ''' </summary>
    Dim JournalEntryRefNo As Integer = 0
    Dim DirectEntry As Boolean
    Dim SelLedID As Integer = 0
    Dim DataLoad As Boolean = False
    ''' <summary>
    ''' With no initializer this starts as Nothing, not an empty string. Code that reads it before
    ''' assignment must allow for Nothing.
    ''' </summary>
    Dim CashLedgerName As String
    ''' <summary>
    ''' With no initializer this starts at 0, the same as the other integer fields here.
    ''' </summary>
    Dim CashLedgerID As Integer
    ''' <summary>
    ''' Decimal keeps exact cash amounts. A value such as 0.1 stays exact here, where a Double would
    ''' round it.
    ''' </summary>
    Dim PreCashTotal As Decimal = 0
    Dim LoadFrom As Boolean = False
    Dim IsFromBulkEntry As Boolean = False
    Dim modkey As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run before any control field is read. Until then every WithEvents
    ''' field is Nothing. The field initializers below run earlier, before this body.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is Nothing until the designer code assigns it. This check also
        ' covers a form whose InitializeComponent threw before creating it.
        If disposing AndAlso components IsNot Nothing Then
            ' This runs only when disposing is true, meaning an explicit Dispose call. From a
            ' finalizer, container-owned objects may already be finalized, so they are left alone.
            components.Dispose()
        End If
        ' The base call must run whether or not disposing is true. Form.Dispose releases the
        ' window handle and disposes child controls, so skipping it would leak them.
        MyBase.Dispose(disposing)
    End Sub

End Class
