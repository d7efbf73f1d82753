''' <summary>
''' Номер бланка для списка на странице 5. Кнопки ОК и Отмена задают DialogResult сами
''' (Dialog1.Designer.vb).
''' </summary>
Public Class Dialog1

End Class
