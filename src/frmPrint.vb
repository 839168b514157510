''' <summary>
''' 報表預覽 (A4)
''' </summary>
Public Class frmPrint
    Inherits frmVSPBlank
End Class
