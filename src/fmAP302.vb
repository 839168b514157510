Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid.Classic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fmAP302
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's cleanup run even if disposing the component
        ' container throws.
        Try
            ' Components are disposed only on an explicit Dispose call, never from the finalizer,
            ' and the container stays Nothing when the designer added no components that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs last on every path, so the form's own resources are released after its
            ' components.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' fgDayRpt's columns with each slot's start and end time.
    ''' </summary>
    Private Const FGDAYRPT_TIMEB As Integer = 6
    Private Const FGDAYRPT_TIMEE As Integer = 7
End Class
