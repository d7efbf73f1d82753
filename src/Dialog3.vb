''' <summary>
''' Ранее совершенное нотариальное действие для списка на странице 6. Кнопки ОК и Отмена задают
''' DialogResult сами (Dialog3.Designer.vb).
''' </summary>
Public Class Dialog3

End Class
