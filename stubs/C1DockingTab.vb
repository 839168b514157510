' Stand-in for ComponentOne's C1DockingTab and C1DockingTabPage, which no registry serves: a
' TabControl whose TabPages list keeps every page at its index, hidden or not.
Namespace C1.Win.C1Command
    Public Enum TabStyleEnum
        Custom
    End Enum

    Public Enum VisualStyle
        Office2010Black
    End Enum

    Public Class C1DockingTab
        Inherits TabControl
        Implements System.ComponentModel.ISupportInitialize

        Public Shadows ReadOnly Property TabPages As New List(Of C1DockingTabPage)
        Public Property TabsSpacing As Integer
        Public Property TabStyle As TabStyleEnum
        Public Property VisualStyleBase As VisualStyle

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If Not TabPages.Contains(e.Control) Then TabPages.Add(e.Control)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DockingTabPage
        Inherits TabPage

        Public Property CaptionText As String

        ' False takes the page's tab off the control; the page keeps its index in TabPages.
        Public WriteOnly Property TabVisible As Boolean
            Set(ByVal value As Boolean)
                If Not value Then Parent.Controls.Remove(Me)
            End Set
        End Property
    End Class
End Namespace
