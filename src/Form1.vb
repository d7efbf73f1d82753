' Drives a six-page wizard that gathers the data for one notarial request and then hands off to
' CreateXML. The File menu sets doctype to new, change or revoke. Button5 (Next/Create) and
' Button6 (Back) move the page counter one step at a time, and ChangePage shows the matching
' panel. Text edits on the tracked fields re-run CheckData, and navigation runs it as well.
' Persons must stay in step with the rows of DataGridView1. The official's name, job title, e-mail
' and region are saved to My.Settings when leaving page 4 and reloaded on entering it.
Imports System.Xml
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents MenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents LoadReceiptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn

    ''' <summary>
    ''' Current wizard page, 1 to 6; set to 1 on load and changed only by Button5 and Button6.
    ''' </summary>
    Dim page As Integer
    ''' <summary>
    ''' Also decides the Button5 flow: a value of 3 skips the pages entirely and goes straight to
    ''' CreateXML.
    ''' </summary>
    Dim doctype As Integer 'Тип заявки. 1 - новая, 2 - изменение, 3 - отзыв
    ''' <summary>
    ''' Index-aligned with DataGridView1 rows; Button4 removes from both by the same row index, so
    ''' the two must never be reordered independently.
    ''' </summary>
    Dim Persons As New List(Of Person)
    ''' <summary>
    ''' Filled in Form1_Load with 28 entries (upper bound 27).
    ''' </summary>
    Dim PersonDocumentCode() As String 'Классификационный код документов удостоверяющих личности
    Dim DocRecipientTrue As Boolean ' True, если для одного из лиц из списка Persons выбрано получение документа

    ''' <summary>
    ''' Any exception during setup shows its message and exits the application, the same pattern
    ''' most handlers in this form use.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

        ' Pressing Enter anywhere on the form clicks Button5, so Enter advances the wizard
        ' whenever Next is enabled.
        AcceptButton = Button5 ' заменяем функцию клавиши ENTER

            'Присваиваем сегодняшнюю дату
            DateTimePicker1.Value = Today
            ' Dialog3 is a default form instance, so setting its picker here pre-dates it before
            ' it is ever shown.
            Dialog3.DateTimePicker1.Value = Today

            'Выбираем регион по умолчанию
            ComboBox3.SelectedIndex = 0
            ' Both combos need a valid starting index; ComboBox3's SelectedValueChanged handler
            ' fills Label12 from it.
            ComboBox2.SelectedIndex = 0

            'Классификационный код документов удостоверяющих личность
            'Источник http://normativ.kontur.ru/document?moduleId=1&documentId=99165
            PersonDocumentCode = New String(27) {"12", "62", "07", "27", "14", "08", "09", _
                                                    "60", "22", "02", "91", "21", "01", "10", _
                                                     "06", "26", "15", "18", "11", "61", "63", _
                                                     "03", "23", "81", "05", "13", "24", "04"}

            'Шаблоны EmailType и PrivatePersonNameType из схемы (Form1.Schema.vb) для страницы 4
            PatternMail = "^[\p{L}\p{Nd}\._:\-]+@[\p{L}\p{Nd}\._:\-]+\.[\p{L}\p{Nd}\._:\-]+$"
            PatternOfficial = "^[а-яА-ЯёЁ\s\.\-']+$"

            ' Must start at 1 so that Button5 and ChangePage begin from the first panel.
            page = 1
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try
    End Sub

    Private Sub Form1_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown
        ' Runs after Load, so Next starts disabled until a document type is chosen and the entered
        ' data is checked.
        Button5.Enabled = False
    End Sub

    ''' <summary>
    ''' Each edit of a tracked field re-runs CheckData, so the checks follow the user's typing.
    ''' </summary>
    Private Sub TextBox15_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox15.TextChanged
        CheckData()
    End Sub


    ''' <summary>
    ''' Adds one basis entry through the modal Dialog1 and selects it, so Button12 and Button3 can
    ''' act on it at once.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            ' Cleared first because Button12 prefills the same dialog instance with the text being
            ' edited.
            Dialog1.TextBox1.Text = "" 'Очищаем поле ввода основания
            Dim Osn As String = "" 'Текст выбранного основания
            Dialog1.ShowDialog() 'Показываем диалоговое окно для ввода основания
            If Dialog1.DialogResult = Windows.Forms.DialogResult.OK Then
                Osn = Dialog1.TextBox1.Text
                'Добавляем основание в список на отсылку
                ListBox1.Items.Add(Osn)
                ' Selecting the new last item keeps SelectedIndex valid for the edit and delete
                ' buttons.
                ListBox1.SelectedIndex = ListBox1.Items.Count - 1
                If ListBox1.Items.Count > 0 Then
                    ' Edit and delete stay disabled while the list is empty; Button3 turns them
                    ' off again when the last entry goes.
                    Button3.Enabled = True
                    Button12.Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Edits the selected basis in place: the index is captured before the dialog opens, and the
    ''' text is written back to that position only on OK.
    ''' </summary>
    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        Try
            If ListBox1.SelectedIndex <> -1 Then
                Dim index As Integer = ListBox1.SelectedIndex
                Dim Osn As String
                Osn = ListBox1.SelectedItem.ToString
                Dialog1.TextBox1.Text = ListBox1.SelectedItem.ToString
                Dialog1.ShowDialog() 'Показываем диалоговое окно для  изменения основания
                If Dialog1.DialogResult = Windows.Forms.DialogResult.OK Then
                    Osn = Dialog1.TextBox1.Text
                    ListBox1.Items(index) = Osn
                End If
            Else
                MsgBox("Выберите запись для изменения")
            End If
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try
    End Sub


    ''' <summary>
    ''' Deletes the selected basis after a Yes/No prompt; when the list becomes empty, edit and
    ''' delete are disabled again.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Try
            If ListBox1.SelectedIndex <> -1 Then
                Dim result = MsgBox("Удалить выбранную запись", MsgBoxStyle.YesNo)
                If result = vbYes Then
                    ListBox1.Items.Remove(ListBox1.SelectedItem)
                    If ListBox1.Items.Count = 0 Then
                        Button3.Enabled = False
                        Button12.Enabled = False
                    End If
                End If
            Else
                MsgBox("Выберите запись для удаления")
            End If
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try

    End Sub

    Private Sub TextBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox3.TextChanged
        CheckData()
    End Sub

    ''' <summary>
    ''' Maps the request category to the code shown in Label12; for example, picking index 3 sets
    ''' Label12 to "1040". An index outside 0–5 leaves the previous code in place.
    ''' </summary>
    Private Sub ComboBox3_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox3.SelectedValueChanged
        Try

            Select Case ComboBox3.SelectedIndex
                Case 0 'Согласование в т.ч. оценки
                    Label12.Text = "1010"
                Case 1 'Договор об отчуждении недвижимости
                    Label12.Text = "1020"
                Case 2 'Доверенности от имени юридического лица
                    Label12.Text = "1030"
                Case 3 'Доверенности от имени физического лица
                    Label12.Text = "1040"
                   'Исправлено по письму ОМС 
                   'от 27.05.14 №16-04571/14-(0)-0
                Case 4 'Завещания
                    Label12.Text = "1050"
                Case 5 'Учредительные документы некоммерческих организаций, созданных адвокатами
                    Label12.Text = "1060"
            End Select
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the selected person from both Persons and the grid, then sets Next, delete and
    ''' Button11 from whether any rows remain.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                Dim result = MsgBox("Удалить выбранную запись", MsgBoxStyle.YesNo)
                If result = vbYes Then
                    ' The list entry is removed first, while SelectedRows(0) still points at the
                    ' chosen row; removing the grid row first would change what SelectedRows(0)
                    ' refers to.
                    Persons.RemoveAt(DataGridView1.SelectedRows(0).Index)
                    DataGridView1.Rows.Remove(DataGridView1.SelectedRows(0))
                End If
            Else
                MsgBox("Выберите запись для удаления")
            End If
            ' Runs even when nothing was deleted, so the three buttons always match the current
            ' row count: zero rows disables them all.
            If DataGridView1.Rows.Count = 0 Then
                Button5.Enabled = False
                Button4.Enabled = False
                Button11.Enabled = False
            Else
                Button5.Enabled = True
                Button4.Enabled = True
                Button11.Enabled = True
            End If
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try
    End Sub

    Private Sub TextBox4_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox4.TextChanged
        CheckData()
    End Sub

    Private Sub TextBox7_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox7.TextChanged
        CheckData()
    End Sub

    Private Sub TextBox5_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox5.TextChanged
        CheckData()
    End Sub

    Private Sub TextBox6_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox6.TextChanged
        CheckData()
    End Sub

    ''' <summary>
    ''' Handles Next/Create. For doctype 3 it builds the XML immediately. Otherwise the current page
    ''' is checked or saved, and then the page advances; for example, from page 4 the settings are
    ''' stored, page becomes 5, and ChangePage swaps Panel4 for Panel5.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Try
            If doctype = 3 Then 'Аннулирование сведений о лице
                CreateXML()
            Else
                Select Case page
                    Case 2
                        DocRecipientTrue = False
                        ' Column index 3 is the check-box column (Column4), the mark for receiving
                        ' the notarised document; at least one row must have it set.
                        For Each row As DataGridViewRow In DataGridView1.Rows
                            If row.Cells(3).Value = True Then
                                DocRecipientTrue = True
                            End If
                        Next
                        If DocRecipientTrue = False Then
                            MsgBox("Не установлена отметка в получении нотариально оформленного документа." & vbCrLf & vbCrLf & _
                                   "Минимум у одного из лиц обратившихся за совершением нотариального действия, должна быть установлена отметка в получении нотариально оформленного документа.", vbOKCancel, "Ошибка")
                            ' Leaves the wizard on page 2 so the user can mark a recipient.
                            Exit Sub
                        End If
                    Case 4
                        ' Stored here so ChangePage can restore these values the next time page 4
                        ' is shown.
                        My.Settings.OfficialName = TextBox5.Text
                        My.Settings.JobTitleFull = TextBox6.Text
                        My.Settings.Email = TextBox7.Text
                        My.Settings.RegionCode = ComboBox2.SelectedIndex
                    ' Page 6 is the last page: Create builds the XML and exits before the
                    ' increment, so page never goes past 6.
                    Case 6
                        CreateXML() 'Создание XML файла
                        Exit Sub
                End Select
                ' Checks run before the panel swap, for the new page value.
                page += 1
                CheckData()
                ChangePage()
            End If
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Steps back one page. Page 1 disables this button in ChangePage, which keeps page from going
    ''' below 1.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Try
            ' Re-enabled because going back always lands on an earlier page whose data was already
            ' accepted.
            Button5.Enabled = True 'заменять при смене
            page -= 1
            CheckData()
            ChangePage()
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Starts a new request: shows page 1, sets type 1 and clears any persons left from a previous
    ''' run; the menu stays disabled so the type cannot change mid-wizard.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Try
            Panel1.Visible = True
            doctype = 1
            Button5.Enabled = False
            MenuToolStripMenuItem.Enabled = False
            Persons.Clear()
            DateTimePicker1.Focus()
            CheckData()
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Same as a new request but type 2, and it also reveals TextBox15 with its label and focuses
    ''' it.
    ''' </summary>
    Private Sub EditToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditToolStripMenuItem.Click
        Try
            Panel1.Visible = True
            doctype = 2
            Button5.Enabled = False
            MenuToolStripMenuItem.Enabled = False
            TextBox15.Visible = True
            Label27.Visible = True
            Persons.Clear()
            TextBox15.Focus()
            CheckData()
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Revocation (type 3) never shows the page panels; it reveals TextBox16 and relabels Button5
    ''' as Create, which then calls CreateXML directly.
    ''' </summary>
    Private Sub DeleteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Try
            doctype = 3
            TextBox16.Visible = True
            Label28.Visible = True
            Button5.Text = "Создать"
            Button5.Enabled = False
            MenuToolStripMenuItem.Enabled = False
            Persons.Clear()
            CheckData()
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the panel for the current page and hides only its neighbours, so this works only when
    ''' page moves by exactly one step from the panel that is currently shown.
    ''' </summary>
    Private Sub ChangePage()
        Try
            Select Case page
                Case 1
                    Panel1.Visible = True
                    Panel2.Visible = False

                    ' Disabling Back on the first page is what keeps page at 1 or above.
                    Button6.Enabled = False
                    If doctype = 1 Then
                        DateTimePicker1.Focus()
                    ElseIf doctype = 2 Then
                        TextBox15.Focus()
                    End If
                Case 2
                    Panel1.Visible = False
                    Panel2.Visible = True
                    Panel3.Visible = False
                    Button6.Enabled = True
                    Button2.Focus()
                Case 3
                    Panel2.Visible = False
                    Panel3.Visible = True
                    Panel4.Visible = False
                    TextBox2.Focus()
                Case 4
                    Panel3.Visible = False
                    Panel4.Visible = True
                    Panel5.Visible = False
                    'Заполняем значениями по умолчанию или из сохраненных настроек
                    TextBox5.Text = My.Settings.OfficialName
                    TextBox6.Text = My.Settings.JobTitleFull
                    TextBox7.Text = My.Settings.Email
                    ' The saved RegionCode must still be a valid index for ComboBox2; an
                    ' out-of-range value throws, and the catch ends the application.
                    ComboBox2.SelectedIndex = My.Settings.RegionCode

                    TextBox5.Focus()
                Case 5
                    Panel4.Visible = False
                    Panel5.Visible = True
                    Panel6.Visible = False
                    ' Restores the Next caption when coming back from page 6, which sets it to
                    ' Create.
                    Button5.Text = "Далее"
                    TextBox4.Focus()
                Case 6
                    Panel5.Visible = False
                    Panel6.Visible = True
                    ' Index 2 is the legal-entity power-of-attorney category: Panel7 replaces
                    ' Label25 and TextBox14 for it, and every other category shows them instead.
                    If ComboBox3.SelectedIndex = 2 Then
                        Panel7.Visible = True
                        Label25.Visible = False
                        TextBox14.Visible = False
                    Else
                        Panel7.Visible = False
                        Label25.Visible = True
                        TextBox14.Visible = True
                    End If
                    Button5.Text = "Создать"
                    TextBox13.Focus()
            End Select
        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message, , )
            Application.Exit()
        End Try
    End Sub
End Class
