Option Strict Off
Option Explicit On

' Stand-in for the two VB6 parts that frmMain and frmProgress use and that this machine lacks:
' the common controls' progress bar and the VB6 compatibility library's GetItemString.

Namespace AxComctlLib
    ''' <summary>A progress bar with the Min, Max and Value of the VB6 one.</summary>
    Public Class AxProgressBar
        Inherits ProgressBar
        Implements ComponentModel.ISupportInitialize

        ''' <summary>The saved state of the control; this one keeps none.</summary>
        Public Property OcxState As AxHost.State

        Public Property Min As Single
            Get
                Return Minimum
            End Get
            Set(value As Single)
                Minimum = CInt(value)
            End Set
        End Property

        Public Property Max As Single
            Get
                Return Maximum
            End Get
            Set(value As Single)
                ' As in the VB6 bar, the maximum must stay above the minimum.
                If value <= Min Then Err.Raise(380, , "Invalid property value")
                Maximum = CInt(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Module Support
        ''' <summary>The text of a list box's or combo box's item.</summary>
        Public Function GetItemString(list As Object, index As Integer) As String
            Return list.GetItemText(list.Items(index))
        End Function
    End Module
End Namespace
