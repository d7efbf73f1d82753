''' <summary>
''' One person from the list on page 2, as Dialog2 filled it. PersonForm, PrivatePersonDocumentCode
''' and DocRecipient hold the positions chosen in Dialog2's combo boxes; BirthDate and
''' PrivatePersonDocumentIssueDate hold the dates as "dd.MM.yyyy" text.
''' </summary>
Public Class Person
    Public Property PersonType As String 'Тип лица
    Public Property PersonForm As Integer 'Форма лица: 0 - физическое, 1 - российское юридическое, 2 - иностранное юридическое
    Public Property Name As String
    Public Property NameLat As String
    Public Property BirthDate As String
    Public Property Address As String
    Public Property SNILS As String
    Public Property INN As String
    Public Property OGRN As String
    Public Property PrivatePersonDocumentCode As Integer
    Public Property PrivatePersonDocumentName As String
    Public Property PrivatePersonDocumentSeriesNumber As String
    Public Property PrivatePersonDocumentIssueDate As String
    Public Property PrivatePersonDocumentIssuer As String
    Public Property GenericDescription As String
    Public Property DocRecipient As Integer 'Получение документа: 0 - да, 1 - нет
End Class
