''' <summary>
''' 二つ目のヘルプの小窓（基本登録の ComboBox1 用）。Form12 と同じ働きです。
''' </summary>
Public Class Form13
    Inherits Form12
End Class
