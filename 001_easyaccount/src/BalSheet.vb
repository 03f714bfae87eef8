Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms
Imports System.ComponentModel
Imports easydll32
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class BalSheet
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Unlike AVisibleCol, this is a check box column, so code that reads both grids the same way
    ''' must allow for a different cell type here.
    ''' </summary>
    Friend WithEvents LVisibleCol As System.Windows.Forms.DataGridViewCheckBoxColumn

    ''' <summary>
    ''' This is Nothing until assigned, so comparisons against it must allow for that.
    ''' </summary>
    Private TrBalGrpType As String
    ''' <summary>
    ''' Class-level Dim is Private. These counts keep their values between calls, so they must be
    ''' reset before a grid is refilled.
    ''' </summary>
    Dim DGVLRows As Integer = 0
    Dim DGVARows As Integer = 0

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so any setup that touches them must
    ''' come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, the call comes from the finalizer and managed components must
        ' not be touched. components stays Nothing when no designer component needed the
        ' container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, so the form's handle and child controls are released on both
        ' paths.
        MyBase.Dispose(disposing)
    End Sub

End Class
