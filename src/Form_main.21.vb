Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    Private Function Check_config() As Boolean
        Dim x As Byte = 0
        For i = 0 To Config_len - 2
            x = x Xor Config(i)
        Next
        Return Config(Config_len - 1) = x
    End Function

    Private Sub set_default()
    End Sub
End Class
