' Stand-in for the ActiveX Script Control (AxMSScriptControl.AxScriptControl), which can't be had
' here. Written from its one caller, which evaluates a price formula: Eval hands the expression
' to System.Data's expression evaluator (DataTable.Compute).
Imports System.Windows.Forms

Namespace AxMSScriptControl

    Public Class AxScriptControl
        Inherits Control
        Public Function Eval(ByVal Expression As String) As Object
            Using Evaluator As New System.Data.DataTable
                Return Evaluator.Compute(Expression, "")
            End Using
        End Function
    End Class

End Namespace
