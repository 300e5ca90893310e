' тексты подсказок
Module Language_set
    Public Const Wired_Input_tooltip_2 As String = "Счетчик импульсов"
End Module
