Imports System.IO

Public Class ReceiptTests

    ''' <summary>
    ''' Writes a receipt to a temporary file: a fixed message id, the given Status markup, source
    ''' document 15/2026 dated 2026-03-25 with act code 1020, and a Sender block. The default sender
    ''' has a name, job title and id.
    ''' </summary>
    Private Shared Function Receipt(status As String, Optional sender As String = "<SenderName>Оператор</SenderName><JobTitle>Специалист</JobTitle><SenderID>12345678</SenderID>") As String
        Dim path = System.IO.Path.GetTempFileName()
        File.WriteAllText(path, "<Receipt xmlns=""http://dev.triasoft.com/schemas/eis/eregistry/nact/2.0"">" &
                                "<MessageID>0123456789ABCDEF0123456789ABCDEF</MessageID><Status>" & status & "</Status>" &
                                "<SourceDocData><DocDate>2026-03-25</DocDate><DocRegnum>15/2026</DocRegnum>" &
                                "<ActType><ActCode>1020</ActCode><DocName>Договор</DocName></ActType></SourceDocData>" &
                                "<Sender>" & sender & "</Sender></Receipt>")
        Return path
    End Function

    ''' <summary>
    ''' Opens the file through OpenFileDialog1 and the receipt menu item, and returns the only
    ''' message shown. Single() fails the test if none or several appear.
    ''' </summary>
    Private Shared Function Load(path As String) As String
        Dim messages As List(Of String) = Nothing
        Ui.Run(Sub(form)
                   Ui.AnswerFile(form.OpenFileDialog1, path)
                   form.LoadReceiptToolStripMenuItem.PerformClick()
                   messages = Ui.Messages
               End Sub)
        Return messages.Single()
    End Function

    <Fact>
    Sub SuccessReceiptShowsTheEisNumber()
        ' The success message joins the source number and date as "15/2026 от 2026-03-25" and adds
        ' the EIS number and registration time.
        Dim text = Load(Receipt("<Success><EISDocRegnum>77/123-н/77-2026-1</EISDocRegnum><EISDocRegtime>2026-03-26T10:15:00</EISDocRegtime></Success>"))
        Assert.Contains("15/2026 от 2026-03-25", text)
        Assert.Contains("Регистрационный номер ЕИС: 77/123-н/77-2026-1", text)
        Assert.Contains("2026-03-26T10:15:00", text)
    End Sub

    <Fact>
    Sub ErrorReceiptShowsTheReason()
        Dim text = Load(Receipt("<Error><Reason>Неверный номер в реестре</Reason></Error>"))
        Assert.Contains("Сведения не приняты.", text)
        Assert.Contains("Причина: Неверный номер в реестре", text)
    End Sub

    <Fact>
    Sub ReceiptThatBreaksTheSchemaShowsTheErrorAndNoStatus()
        ' Leaving only SenderName in Sender breaks the schema. The single message then starts with
        ' the validation error heading, names JobTitle, and is shown instead of the status text.
        Dim text = Load(Receipt("<Error><Reason>Нет</Reason></Error>", "<SenderName>Оператор</SenderName>"))
        Assert.StartsWith("В СОЗДАННОМ XML ФАЙЛЕ ОБНАРУЖЕНА ОШИБКА", text)
        Assert.Contains("JobTitle", text)
    End Sub

    <Fact>
    Sub CancelLoadsNothing()
        Ui.Run(Sub(form)
                   ' OpenFileDialog1.FileName already points to a valid receipt, so a Cancel
                   ' answer must still load nothing and show no message.
                   form.OpenFileDialog1.FileName = Receipt("<Error><Reason>Нет</Reason></Error>")
                   Ui.Answer(Of Form)(Sub(f)
                                      End Sub, DialogResult.Cancel)
                   form.LoadReceiptToolStripMenuItem.PerformClick()
                   Assert.Empty(Ui.Messages)
               End Sub)
    End Sub
End Class
