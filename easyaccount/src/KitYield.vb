' Designer half of a DevExpress form: the constructor builds its controls through
' InitializeComponent, Dispose frees the designer's component container, and the class holds a few
' form-level state fields.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports System
Imports System.ComponentModel
Imports System.Drawing.Text
Imports easyaccount.CLS

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class KitYield
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Owned components are released only on an explicit Dispose call; when disposing is False
        ' they are skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' As a Byte, GridPos can only hold 0 to 255.
    ''' </summary>
    Dim GridPos As Byte = 0
    Dim DGVLoad As Boolean
    Dim InputDCID As Integer = 0
    Dim KitProID As Integer = 0
    Dim IsPaid As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, since it creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
