' Stand-in for Telerik's RadForm and its RootElement, written from this program's uses: a plain
' WinForms Form with ISupportInitialize and the two RootElement members the designers set.
Imports System.ComponentModel

Namespace Telerik.WinControls.UI

    Public Class RadForm
        Inherits Form
        Implements ISupportInitialize

        Public ReadOnly Property RootElement As RootRadElement

        Public Sub New()
            RootElement = New RootRadElement(Me)
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace

Namespace Telerik.WinControls

    Public Class RootRadElement
        Private ReadOnly frm As Form

        Friend Sub New(frm As Form)
            Me.frm = frm
        End Sub

        ''' <summary>Kept only: the stand-in draws no element shape to apply.</summary>
        Public Property ApplyShapeToControl As Boolean

        ''' <summary>The form's maximum size; (0, 0) = no limit.</summary>
        Public Property MaxSize As Size
            Get
                Return frm.MaximumSize
            End Get
            Set(value As Size)
                frm.MaximumSize = value
            End Set
        End Property
    End Class

End Namespace
