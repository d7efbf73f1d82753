Imports System.IO
Imports XMLforOMS

''' <summary>
''' Fills the wizard's pages with valid data, as an official would, pressing Next after each.
''' </summary>
Friend Module Wizard
    ''' <summary>
    ''' Namespace of every element in the saved file; each lookup in the tests prefixes the name
    ''' with it, since an unqualified name would find nothing.
    ''' </summary>
    Public ReadOnly Ns As XNamespace = "http://dev.triasoft.com/schemas/eis/eregistry/nact/2.0"

    ''' <summary>
    ''' Fills Dialog2 with a private person's values. GoToPage adds this person first, so the tests
    ''' read it as persons(0), with its birth date, an 11-digit SNILS and DocRecipient true.
    ''' </summary>
    Sub PrivatePerson(d As Dialog2)
        d.ComboBox1.SelectedIndex = 0
        d.TextBox1.Text = "Доверитель"
        d.TextBox2.Text = "Петров Иван Сергеевич"
        d.DateTimePicker1.Value = New Date(1980, 3, 25)
        d.TextBox4.Text = "г. Москва, ул. Ленина, д. 1"
        d.TextBox12.Text = "4510 123456"
        d.DateTimePicker2.Value = New Date(2005, 4, 1)
        d.TextBox13.Text = "ОВД района Арбат"
        d.MaskedTextBox1.Text = "12345678901"
        d.ComboBox2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' With ComboBox1 at index 1, TextBox5-8 are filled instead of the person fields. The OGRN
    ''' typed into TextBox6 comes back under OrganizationDetails/Russian.
    ''' </summary>
    Sub RussianOrganization(d As Dialog2)
        d.ComboBox1.SelectedIndex = 1
        d.TextBox1.Text = "Поверенный"
        d.TextBox5.Text = "ООО ""Ромашка"""
        d.TextBox6.Text = "1027700132195"
        d.TextBox7.Text = "7701234567"
        d.TextBox8.Text = "г. Москва, ул. Тверская, д. 2"
        d.ComboBox2.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' The answer is queued before the click because Button2 opens Dialog2 modally. The click
    ''' returns only after Ui's idle handler has applied the fill and set OK.
    ''' </summary>
    Sub AddPerson(form As Form1, fill As Action(Of Dialog2))
        Ui.Answer(fill)
        form.Button2.PerformClick()
    End Sub

    ''' <summary>
    ''' Queues the answer for Dialog1 in the same way before Button1 opens it.
    ''' </summary>
    Sub AddBlank(form As Form1, number As String)
        Ui.Answer(Of Dialog1)(Sub(d) d.TextBox1.Text = number)
        form.Button1.PerformClick()
    End Sub

    ''' <summary>From a page of a report chosen in the menu, fills the pages before the given one.</summary>
    Sub GoToPage(form As Form1, page As Integer, Optional from As Integer = 1)
        ' Fills the pages from "from" to page-1 in turn and presses Next after each. For example,
        ' GoToPage(form, 6) fills pages 1-5 and leaves page 6 shown; when page is not above from,
        ' nothing is done.
        For current = from To page - 1
            Select Case current
                Case 1
                    form.DateTimePicker1.Value = New Date(2026, 3, 25)
                    form.TextBox1.Text = "15/2026"
                    form.TextBox8.Text = "Согласие супруга"
                    form.TextBox3.Text = "Примечание"
                Case 2
                    AddPerson(form, AddressOf PrivatePerson)
                    AddPerson(form, AddressOf RussianOrganization)
                Case 3
                    form.TextBox2.Text = "1500,50"
                    form.TextBox9.Text = "500"
                    form.TextBox10.Text = "Льгота"
                Case 4
                    form.TextBox5.Text = "Иванова Мария Петровна"
                    form.TextBox6.Text = "Глава администрации"
                    ' The first test reads index 49 back as RegionCode 50.
                    form.ComboBox2.SelectedIndex = 49
                    form.TextBox7.Text = "adm@mail.ru"
                Case 5
                    form.TextBox4.Text = "Текст нотариального документа"
                    AddBlank(form, "77АА1234567")
            End Select
            form.Button5.PerformClick()
        Next
    End Sub

    ''' <summary>Presses Создать, saves through the save dialog and reads the file back.</summary>
    Function Create(form As Form1) As XElement
        ' A GUID name in the temp folder keeps each run from reading a file that an earlier run
        ' left behind.
        Dim path = System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")
        Ui.AnswerFile(form.SaveFileDialog1, path)
        form.Button5.PerformClick()
        Assert.Contains("Создание XML-файла завершено", Ui.Messages)
        Assert.DoesNotContain(Ui.Messages, Function(m) m.Contains("ОБНАРУЖЕНА ОШИБКА"))
        ' The encoding declaration is checked on the raw text before XDocument parses the file.
        Assert.StartsWith("<?xml version=""1.0"" encoding=""windows-1251""", File.ReadAllText(path))
        Return XDocument.Load(path).Root
    End Function
End Module
