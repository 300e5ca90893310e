Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    Private Sub show_config()
    End Sub
End Class
