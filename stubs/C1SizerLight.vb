' Stand-in for ComponentOne's C1SizerLight, which no registry serves. AP302 turns auto-resize off
' for its form, so the stand-in keeps the settings and moves nothing.
Namespace C1.Win.C1Sizer
    Public Class C1SizerLight
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Public Property Enabled As Boolean
        Public Property ResizeFonts As Boolean

        Public Sub New(ByVal poContainer As System.ComponentModel.IContainer)
            poContainer.Add(Me)
        End Sub

        Public Sub SetAutoResize(ByVal poForm As Form, ByVal pbAutoResize As Boolean)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
