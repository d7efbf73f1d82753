' Handlers for the form's page-by-page input: editing a party record and its grid row through
' Dialog2, adding, editing and deleting signature rows through Dialog3, and re-checking the
' current page's fields. CheckData keys on the shared page and doctype values and acts as a gate:
' it first enables Button5, and any failed check disables it again and paints the field yellow.
' Persons and DataGridView1 are kept index-aligned, so row N in the grid is item N in the list.
' Finally, CheckXML validates the saved file at path against schema markup and records the outcome
' in the errors flag through the XSDErrors callback.
Imports System.Xml
Imports System.Xml.Linq
Imports System.Xml.Schema
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Regex pattern that CheckData matches against TextBox7 on page 4; a non-match blocks Button5.
    ''' </summary>
    Dim PatternMail As String
    ''' <summary>
    ''' Regex pattern that CheckData matches against TextBox5 and TextBox6 on page 4, applied only
    ''' after their length checks pass.
    ''' </summary>
    Dim PatternOfficial As String
    ''' <summary>
    ''' Cleared by CheckXML just before validation and set only by XSDErrors, so after CheckXML
    ''' returns, True means at least one schema issue was reported.
    ''' </summary>
    Dim errors As Boolean 'Переменная для проверки наличия ошибок при проверки загружаемого файла
    ''' <summary>
    ''' CheckXML turns this into a reader when building the schema set, so it must hold schema
    ''' markup by then.
    ''' </summary>
    Dim xsdMarkup As XElement 'Переменная, в которую загружается разметка схемы xsd

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button9 As Button
    Friend WithEvents Button13 As System.Windows.Forms.Button

#Region "Процедуры на форме Персон"
    ''' <summary>
    ''' Edits the party selected in DataGridView1: it loads that Persons item into Dialog2, and on
    ''' OK builds a fresh Person and writes it back at the same index in both the list and the grid.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button11.Click 'Изменение стороны обязательствами
        Try
            Dim index As Integer
            ' Every dialog field is blanked or reset first, so values left over from an earlier
            ' edit of a different form type do not leak into the hidden panel.
            With Dialog2
                .ComboBox1.SelectedIndex = 0
                .TextBox1.Text = ""
                .TextBox2.Text = ""
                .TextBox3.Text = ""
                .TextBox4.Text = ""
                .TextBox5.Text = ""
                .TextBox6.Text = ""
                .TextBox7.Text = ""
                .TextBox8.Text = ""
                .TextBox9.Text = ""
                .MaskedTextBox1.Text = ""
                .TextBox11.Text = ""
                .TextBox12.Text = ""
                .TextBox13.Text = ""
                .ComboBox2.SelectedIndex = 0
                .ComboBox3.SelectedIndex = 11
                .DateTimePicker1.Value = Date.Now
                .DateTimePicker2.Value = Date.Now
                ' Only the first selected row is used; its grid index doubles as the index into
                ' Persons because the two are kept aligned.
                index = DataGridView1.SelectedRows.Item(0).Index
                With Persons.Item(index)
                    Dialog2.TextBox1.Text = .PersonType
                    Dialog2.ComboBox1.SelectedIndex = .PersonForm
                    ' PersonForm 0 uses the individual's fields on Panel1; any other value uses
                    ' the organisation fields on Panel2 and hides Panel1.
                    If Persons.Item(index).PersonForm = 0 Then
                        Dialog2.TextBox2.Text = .Name
                        Dialog2.TextBox3.Text = .NameLat
                        Dialog2.DateTimePicker1.Value = .BirthDate
                        Dialog2.MaskedTextBox1.Text = .SNILS
                        Dialog2.TextBox11.Text = .INN
                        Dialog2.TextBox4.Text = .Address
                        Dialog2.ComboBox3.SelectedIndex = .PrivatePersonDocumentCode
                        Dialog2.TextBox12.Text = .PrivatePersonDocumentSeriesNumber
                        Dialog2.DateTimePicker2.Value = .PrivatePersonDocumentIssueDate
                        Dialog2.TextBox13.Text = .PrivatePersonDocumentIssuer
                        Dialog2.Panel1.Visible = True
                        Dialog2.Panel2.Visible = False
                    Else
                        Dialog2.TextBox5.Text = .Name
                        Dialog2.TextBox6.Text = .OGRN
                        Dialog2.TextBox7.Text = .INN
                        Dialog2.TextBox8.Text = .Address
                        Dialog2.Panel1.Visible = False
                        Dialog2.Panel2.Visible = True
                        ' Forms 1 and 2 share the same Panel2 fields; only the caption of the
                        ' registration-number label differs.
                        If Persons.Item(index).PersonForm = 1 Then
                            Dialog2.Label8.Text = "ОГРН юридического лица"
                        Else
                            Dialog2.Label8.Text = "Регистрационный номер юридического лица"
                        End If
                    End If
                    Dialog2.TextBox9.Text = .GenericDescription
                    Dialog2.ComboBox2.SelectedIndex = .DocRecipient
                End With
            End With
            Dialog2.ShowDialog()
            If Dialog2.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim x As Person
                Dim type As String
                Dim nametemp As String
                Dim img As System.Drawing.Image
                Dim recipient As Boolean
                ' Recipient choice 0 maps to the ok icon and True in the grid row, and any other
                ' choice maps to the none icon and False.
                If Dialog2.ComboBox2.SelectedIndex = 0 Then
                    img = My.Resources.ok
                    recipient = True
                Else
                    img = My.Resources.none
                    recipient = False
                End If
                ' The new Person is built from the form type chosen on close, not the one loaded,
                ' so a user can switch between the individual and organisation layouts during the
                ' edit.
                Select Case Dialog2.ComboBox1.SelectedIndex
                    Case 0
                        x = New Person
                        x.PersonType = Dialog2.TextBox1.Text
                        x.PersonForm = Dialog2.ComboBox1.SelectedIndex
                        x.Name = Dialog2.TextBox2.Text
                        x.NameLat = Dialog2.TextBox3.Text
                        ' The yyy specifier prints the full year for four-digit years, so the
                        ' stored text reads day.month.year.
                        x.BirthDate = Dialog2.DateTimePicker1.Value.ToString("dd.MM.yyy")
                        ' The masked input keeps its literal separators; stripping spaces and
                        ' hyphens leaves digits only, e.g. 111-222-333 44 becomes 11122233344.
                        x.SNILS = Dialog2.MaskedTextBox1.Text.Replace(" ", "").Replace("-", "")
                        x.INN = Dialog2.TextBox11.Text
                        x.Address = Dialog2.TextBox4.Text
                        x.PrivatePersonDocumentCode = Dialog2.ComboBox3.SelectedIndex
                        ' Both the list position and the displayed text of the chosen document are
                        ' stored, the position for reloading ComboBox3 and the text for output.
                        x.PrivatePersonDocumentName = CStr(Dialog2.ComboBox3.SelectedItem)
                        x.PrivatePersonDocumentSeriesNumber = Dialog2.TextBox12.Text
                        x.PrivatePersonDocumentIssueDate = Dialog2.DateTimePicker2.Value.ToString("dd.MM.yyy")
                        x.PrivatePersonDocumentIssuer = Dialog2.TextBox13.Text
                        x.GenericDescription = Dialog2.TextBox9.Text
                        x.DocRecipient = Dialog2.ComboBox2.SelectedIndex
                        ' Grid label for an individual joins the name with the birth date;
                        ' organisations show the name alone.
                        nametemp = Dialog2.TextBox2.Text & ", Дата рождения: " & Dialog2.DateTimePicker1.Value.ToString("dd.MM.yyy")
                    Case 1
                        x = New Person
                        x.PersonType = Dialog2.TextBox1.Text
                        x.PersonForm = Dialog2.ComboBox1.SelectedIndex
                        x.Name = Dialog2.TextBox5.Text
                        x.OGRN = Dialog2.TextBox6.Text
                        x.INN = Dialog2.TextBox7.Text
                        x.Address = Dialog2.TextBox8.Text
                        x.GenericDescription = Dialog2.TextBox9.Text
                        x.DocRecipient = Dialog2.ComboBox2.SelectedIndex
                        nametemp = Dialog2.TextBox5.Text
                    Case 2
                        x = New Person
                        x.PersonType = Dialog2.TextBox1.Text
                        x.PersonForm = Dialog2.ComboBox1.SelectedIndex
                        x.Name = Dialog2.TextBox5.Text
                        x.OGRN = Dialog2.TextBox6.Text
                        x.INN = Dialog2.TextBox7.Text
                        x.Address = Dialog2.TextBox8.Text
                        x.GenericDescription = Dialog2.TextBox9.Text
                        x.DocRecipient = Dialog2.ComboBox2.SelectedIndex
                        nametemp = Dialog2.TextBox5.Text
                End Select

                ' Replacing rather than mutating keeps the old object untouched until the dialog
                ' is accepted.
                Persons.Item(index) = x
                type = Dialog2.TextBox1.Text
                Dim row As Object() = New Object() {img, type, nametemp, recipient}
                ' Remove followed by Insert at the same index replaces the visible row without
                ' changing row order, preserving the grid-to-list alignment.
                DataGridView1.Rows.Remove(DataGridView1.Rows.Item(index))
                DataGridView1.Rows.Insert(index, row)
                ' Edit, delete and next buttons follow whether any rows remain; selection then
                ' moves to the last row, not the edited one.
                If DataGridView1.Rows.Count = 0 Then
                    Button5.Enabled = False
                    Button4.Enabled = False
                    Button11.Enabled = False
                Else
                    Button5.Enabled = True
                    Button4.Enabled = True
                    Button11.Enabled = True
                    DataGridView1.Rows.Item(DataGridView1.Rows.Count - 1).Selected = True
                End If
            End If
        Catch ex As Exception
            MsgBox("Ошибка. " & ex.Message)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one signature row from Dialog3; the date is stored in the grid as formatted text, not
    ''' as a date value.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click 'Добавление ЭП
        Try
            With Dialog3
                .TextBox1.Text = ""
                .TextBox2.Text = ""
                .TextBox3.Text = ""

                .ShowDialog()
                If .DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim dat As String = .DateTimePicker1.Value.ToString("dd.MM.yyy")
                    Dim regnum As String = .TextBox1.Text
                    Dim certifier As String = .TextBox2.Text
                    Dim serverID As String = .TextBox3.Text
                    Dim row As String() = New String() {dat, regnum, certifier, serverID}
                    DataGridView2.Rows.Add(row)
                    ' Edit and delete become available once the grid holds at least one row.
                    If DataGridView2.Rows.Count > 0 Then
                        Button13.Enabled = True
                        Button9.Enabled = True
                    End If
                End If
            End With
        Catch ex As Exception
            MsgBox("Ошибка. " & ex.Message)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Edits the selected signature row in place, prefilling Dialog3 from the row's four cells in
    ''' the same order Button8 wrote them.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button13.Click 'Изменение ЭП
        Try
            If DataGridView2.Rows.Count > 0 Then
                If DataGridView2.SelectedRows.Count > 0 Then
                    Dim index As Integer = DataGridView2.SelectedRows(0).Index
                    With Dialog3
                        ' The cell holds the text written by Button8 and is converted back to a
                        ' date on assignment to the picker.
                        .DateTimePicker1.Value = DataGridView2.Rows(index).Cells.Item(0).Value
                        .TextBox1.Text = DataGridView2.Rows(index).Cells.Item(1).Value
                        .TextBox2.Text = DataGridView2.Rows(index).Cells.Item(2).Value
                        .TextBox3.Text = DataGridView2.Rows(index).Cells.Item(3).Value
                        .ShowDialog()
                        If .DialogResult = Windows.Forms.DialogResult.OK Then
                            Dim dat As String = .DateTimePicker1.Value.ToString("dd.MM.yyy")
                            Dim regnum As String = .TextBox1.Text
                            Dim certifier As String = .TextBox2.Text
                            Dim serverID As String = .TextBox3.Text
                            Dim row As String() = New String() {dat, regnum, certifier, serverID}
                            ' Same remove-then-insert at one index as in the party edit, keeping
                            ' the row's position.
                            DataGridView2.Rows.Remove(DataGridView2.Rows(index))
                            DataGridView2.Rows.Insert(index, row)
                        End If
                    End With
                Else
                    MsgBox("Выберите запись для изменения")
                End If
            End If
        Catch ex As Exception
            MsgBox("Ошибка. " & ex.Message)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the first selected signature row after a Yes/No confirmation.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button9.Click 'Удаление ЭП
        Try
            If DataGridView2.SelectedRows.Count > 0 Then
                If MsgBox("Удалить выбранную запись", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    DataGridView2.Rows.Remove(DataGridView2.SelectedRows(0))
                End If
            Else
                MsgBox("Выберите запись для удаления")
            End If
            ' The button-state check runs even when nothing was deleted, so both buttons end up
            ' disabled whenever the grid is empty.
            If DataGridView2.Rows.Count = 0 Then
                Button9.Enabled = False
                Button13.Enabled = False
            End If
        Catch ex As Exception
            MsgBox("Ошибка. " & ex.Message)
            Application.Exit()
        End Try
    End Sub

#End Region

    Private Sub TextBox13_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox13.TextChanged
        CheckData()
    End Sub

    Private Sub TextBox14_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox14.TextChanged
        CheckData()
    End Sub

    ''' <summary>
    ''' Validates only the fields of the current page; because Button5 starts enabled and each
    ''' failing check disables it, Button5 stays enabled only when every check for that page passes.
    ''' </summary>
    Public Sub CheckData()
        '---Проверка по номеру заявления
        Button5.Enabled = True
        Try
            ' The extra number field TextBox15 is checked only for doctype 2 on page 1, with the
            ' same 1 to 25 length rule as TextBox1.
            If doctype = 2 And page = 1 Then 'СИЗ
                If TextBox15.Text.Length < 1 Or TextBox15.Text.Length > 25 Then
                    TextBox15.BackColor = Color.Yellow
                    Button5.Enabled = False
                Else
                    TextBox15.BackColor = Color.White
                End If
            End If

            Select Case page
                    '---Проверка по общей информации---
                Case 1
                    If TextBox1.Text.Length < 1 Or TextBox1.Text.Length > 25 Then
                        TextBox1.BackColor = Color.Yellow
                        Button5.Enabled = False
                    Else
                        TextBox1.BackColor = Color.White
                    End If

                    ' TextBox8 must hold 1 to 255 characters, while TextBox3 may be empty but not
                    ' longer than 255.
                    If TextBox8.Text.Length < 1 Or TextBox8.Text.Length > 255 Then
                        TextBox8.BackColor = Color.Yellow
                        Button5.Enabled = False
                    Else
                        TextBox8.BackColor = Color.White
                    End If

                    If TextBox3.Text.Length > 255 Then
                        TextBox3.BackColor = Color.Yellow
                        Button5.Enabled = False
                    Else
                        TextBox3.BackColor = Color.White
                    End If

                    '---Проверка по реквизитам сторон обязательства при заполнении Документа
                Case 2
                    ' Page 2 only requires at least one party row; the rows' contents are not
                    ' rechecked here.
                    If DataGridView1.Rows.Count = 0 Then
                        Button5.Enabled = False
                    End If

                    '---Проверка основных реквизитов СИЗ---
                Case 3
                    'Сумма
                    If MoneyType(TextBox2.Text) Then
                        TextBox2.BackColor = Color.White
                    Else
                        TextBox2.BackColor = Color.Yellow
                        Button5.Enabled = False
                    End If

                    ' TextBox9 and TextBox11 are not checked directly here; a yellow background
                    ' set elsewhere is treated as the failure flag.
                    If TextBox9.BackColor = Color.Yellow Then 'Если предметы обязательства не заполнено
                        Button5.Enabled = False
                    End If

                    'Основание
                    If TextBox11.BackColor = Color.Yellow Then 'Если основания не заполнено
                        Button5.Enabled = False
                    End If

                    ' Disabled fields are skipped entirely, so TextBox10 and TextBox12 are
                    ' required only while enabled.
                    If TextBox10.Enabled = True Then 'Группа расходов
                        If TextBox10.Text.Length > 0 Then
                            TextBox10.BackColor = Color.White
                        Else
                            TextBox10.BackColor = Color.Yellow
                            Button5.Enabled = False
                        End If
                    End If

                    If TextBox12.Enabled = True Then 'Код видов расходов
                        If TextBox12.Text.Length > 0 Then
                            TextBox12.BackColor = Color.White
                        Else
                            TextBox12.BackColor = Color.Yellow
                            Button5.Enabled = False
                        End If
                    End If

                    '---Проверка реквизитов стороны СИЗ---
                Case 4
                    If TextBox5.Text.Length < 1 Or TextBox5.Text.Length > 255 Then 'Наименование организации плательщика
                        TextBox5.BackColor = Color.Yellow
                        Button5.Enabled = False
                    Else
                        If Regex.Match(TextBox5.Text, PatternOfficial).Success Then
                            TextBox5.BackColor = Color.White
                        Else
                            TextBox5.BackColor = Color.Yellow
                            Button5.Enabled = False
                        End If
                    End If

                    ' The length check and the pattern check both set TextBox7's color, and the
                    ' pattern result is applied last, so the final color reflects the pattern
                    ' while either failure disables Button5.
                    If TextBox7.Text.Length < 1 Or TextBox7.Text.Length > 60 Then 'Электронная почта организации плательщика
                        TextBox7.BackColor = Color.Yellow
                        Button5.Enabled = False
                    Else
                        TextBox7.BackColor = Color.White
                    End If
                    If Regex.Match(TextBox7.Text, PatternMail).Success Then
                        TextBox7.BackColor = Color.White
                    Else
                        TextBox7.BackColor = Color.Yellow
                        Button5.Enabled = False
                    End If

                    If TextBox6.Text.Length < 1 Or TextBox6.Text.Length > 255 Then 'Наименование банка получателя
                        TextBox6.BackColor = Color.Yellow
                        Button5.Enabled = False
                    Else
                        If Regex.Match(TextBox6.Text, PatternOfficial).Success Then
                            TextBox6.BackColor = Color.White
                        Else
                            TextBox6.BackColor = Color.Yellow
                            Button5.Enabled = False
                        End If
                    End If

                    '---Проверка файла основания, на основании которого выдается СИЗ---
                Case 5
                    ' Page 5 only requires that TextBox4 is not empty.
                    If TextBox4.Text.Length < 1 Then
                        TextBox4.BackColor = Color.Yellow
                        Button5.Enabled = False
                    Else
                        TextBox4.BackColor = Color.White
                    End If
            End Select
        Catch ex As Exception
            MsgBox("Ошибка. " & ex.Message)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True for a non-negative number written with at most two decimal places after a
    ''' comma, within length limits. The numeric test uses the current culture's number rules, and
    ''' the text "0" is rejected.
    ''' </summary>
    Public Function MoneyType(ByVal str As String) As Boolean
        MoneyType = False
        If IsNumeric(str) AndAlso CDbl(str) >= 0 Then
            If Not str = "0" Then
                ' The comma is the only decimal separator considered: with one comma the value may
                ' be up to 16 characters, otherwise up to 15.
                Dim s As String() = Split(str, ",")
                If s.Count = 2 Then
                    If str.Length <= 16 Then
                        ' Both sides of the comma must be non-empty and the fraction one or two
                        ' digits: 123,45 gives True, 12,345 gives False, and 1000 takes the
                        ' no-comma branch and gives True.
                        If s(1).Length <= 2 And s(1).Length > 0 And s(0).Length > 0 Then
                            MoneyType = True
                        End If
                    End If
                Else
                    If str.Length <= 15 Then
                        MoneyType = True
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Checks only TextBox16 and, unlike CheckData, sets Button5 directly, so a valid value here
    ''' enables Button5 regardless of other fields.
    ''' </summary>
    Private Sub TextBox16_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox16.TextChanged
        Try
            If TextBox16.Text.Length < 1 Or TextBox16.Text.Length > 25 Then
                TextBox16.BackColor = Color.Yellow
                Button5.Enabled = False
            Else
                TextBox16.BackColor = Color.White
                Button5.Enabled = True
            End If
        Catch ex As Exception
            MsgBox("Ошибка. " & ex.Message)
            Application.Exit()
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged
        CheckData()
    End Sub

    Private Sub Button10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button10.Click 'Очистить
        ClearForm()
    End Sub

    ''' <summary>
    ''' Returns the form to its starting state: all panels hidden, inputs and both grids emptied,
    ''' navigation buttons disabled, and page reset to 1 so CheckData starts from the first page's
    ''' checks.
    ''' </summary>
    Public Sub ClearForm()
        With Me
            .MenuToolStripMenuItem.Enabled = True
            .Panel1.Visible = False
            .Panel2.Visible = False
            .Panel3.Visible = False
            .Panel4.Visible = False
            .Panel5.Visible = False
            .Panel6.Visible = False
            .Button6.Enabled = False

            .TextBox1.Text = ""
            .TextBox2.Text = ""
            .TextBox3.Text = ""
            .ListBox1.Items.Clear()
            .ComboBox3.SelectedIndex = 0
            .DataGridView1.Rows.Clear()
            .TextBox5.Text = ""
            .TextBox6.Text = ""
            .TextBox7.Text = ""
            .TextBox4.Text = ""
            .TextBox8.Text = ""
            .TextBox9.Text = ""
            .TextBox10.Text = ""
            .TextBox11.Text = ""
            .TextBox12.Text = ""
            .TextBox13.Text = ""
            .TextBox14.Text = ""
            .DataGridView2.Rows.Clear()
            .TextBox15.Visible = False
            .Label27.Visible = False
            .TextBox16.Visible = False
            .Label28.Visible = False

            .Button5.Enabled = False
            .Button5.Text = "Далее"
            Button3.Enabled = False
            Button12.Enabled = False
        End With
        page = 1
    End Sub

    Private Sub Button11_Click_2(ByVal sender As Object, ByVal e As EventArgs)
        CheckXML()
    End Sub

    ''' <summary>
    ''' Loads the file at path and checks it against the schema held in xsdMarkup. Validation
    ''' problems do not throw; each one is passed to XSDErrors, and callers read the errors field
    ''' afterwards.
    ''' </summary>
    Public Sub CheckXML()
        Xsd()
        ' создаем новую коллекцию XSD-схем
        Dim xss As XmlSchemaSet = New XmlSchemaSet()
        ' добавляем схему в коллекцию
        xss.Add("http://dev.triasoft.com/schemas/eis/eregistry/nact/2.0", xsdMarkup.CreateReader())
        ' получаем объект XDocument
        Dim doc As XDocument = XDocument.Load(path)
        ' The flag is cleared only after loading succeeds, so if loading fails with an exception,
        ' errors keeps its earlier value.
        errors = False
        ' проверяем допустимость документа
        doc.Validate(xss, AddressOf XSDErrors)
    End Sub

    ''' <summary>
    ''' Called once per validation issue, so a file with several problems produces several message
    ''' boxes; each call also marks errors as True.
    ''' </summary>
    Private Sub XSDErrors(ByVal o As Object, ByVal e As ValidationEventArgs)
        MsgBox("В СОЗДАННОМ XML ФАЙЛЕ ОБНАРУЖЕНА ОШИБКА. ДАННЫЙ ФАЙЛ НЕ МОЖЕТ БЫТЬ ОТПРАВЛЕН В НП. ОБРАТИТЕСЬ К РАЗРАБОТЧИКУ." & vbNewLine & vbNewLine & e.Message)
        errors = True
    End Sub

End Class
