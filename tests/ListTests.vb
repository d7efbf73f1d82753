Imports XMLforOMS

''' <summary>The lists of persons, blanks and earlier acts, through Dialog2, Dialog1 and Dialog3.</summary>
Public Class ListTests

    ''' <summary>
    ''' Setting CurrentCell moves the grid's current row to the given index, and the later edit and
    ''' delete buttons act on that row, as the edit of row 0 below shows.
    ''' </summary>
    Private Shared Sub SelectRow(grid As DataGridView, index As Integer)
        grid.CurrentCell = grid.Rows(index).Cells(1)
    End Sub

    ''' <summary>
    ''' Adds one earlier act: Dialog3 gets a fixed date of 2025-11-20, the given registration number
    ''' and server id, then Button8 adds the row. An empty serverId later yields an OldAct with no
    ''' ServerID element.
    ''' </summary>
    Private Shared Sub AddAct(form As Form1, regnum As String, serverId As String)
        Ui.Answer(Of Dialog3)(Sub(d)
                                  d.DateTimePicker1.Value = New Date(2025, 11, 20)
                                  d.TextBox1.Text = regnum
                                  d.TextBox2.Text = "Нотариус Смирнов А.А."
                                  d.TextBox3.Text = serverId
                              End Sub)
        form.Button8.PerformClick()
    End Sub

    ''' <summary>
    ''' Three persons are added, one of each form in the order private, Russian organization,
    ''' foreign organization. Then row 0 is edited, row 1 is deleted, and the generated XML is
    ''' checked.
    ''' </summary>
    <Fact>
    Sub PersonsAreAddedEditedAndDeletedInPlace()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   Wizard.GoToPage(form, 2)
                   Wizard.AddPerson(form, AddressOf Wizard.PrivatePerson)
                   Wizard.AddPerson(form, AddressOf Wizard.RussianOrganization)
                   Wizard.AddPerson(form, Sub(d)
                                              ' Index 2 is the foreign legal entity form, which
                                              ' shows Panel2 and relabels Label8 for a
                                              ' registration number. The XML at the end expects
                                              ' this person's Foreign element to hold exactly RN
                                              ' then Address.
                                              d.ComboBox1.SelectedIndex = 2
                                              Assert.True(d.Panel2.Visible)
                                              Assert.Equal("Регистрационный номер юридического лица", d.Label8.Text)
                                              d.TextBox5.Text = "Acme Ltd"
                                              d.TextBox6.Text = "HRB 12345"
                                              d.TextBox8.Text = "Berlin"
                                              d.ComboBox2.SelectedIndex = 1
                                          End Sub)
                   Assert.Equal(3, form.DataGridView1.Rows.Count)
                   SelectRow(form.DataGridView1, 0)
                   ' Reopening row 0 must show the stored name and document index 11. Switching to
                   ' index 13 makes the XML report document code 10, so the combo index and the
                   ' document code are different numbers.
                   Ui.Answer(Of Dialog2)(Sub(d)
                                             Assert.Equal("Петров Иван Сергеевич", d.TextBox2.Text)
                                             Assert.Equal(11, d.ComboBox3.SelectedIndex)
                                             d.TextBox2.Text = "Петров Иван Петрович"
                                             d.ComboBox3.SelectedIndex = 13
                                         End Sub)
                   ' The edit replaces row 0 in place rather than appending: the grid still starts
                   ' with the new name at index 0.
                   form.Button11.PerformClick()
                   Assert.StartsWith("Петров Иван Петрович", CStr(form.DataGridView1.Rows(0).Cells(2).Value))
                   SelectRow(form.DataGridView1, 1)
                   ' Deleting row 1 removes the Russian organization, shows exactly one message,
                   ' and leaves two rows. In the XML that follows, persons(1) is therefore the
                   ' foreign organization.
                   form.Button4.PerformClick()
                   Assert.Equal("Удалить выбранную запись", Ui.Messages.Single())
                   Assert.Equal(2, form.DataGridView1.Rows.Count)
                   form.Button5.PerformClick()
                   Wizard.GoToPage(form, 6, 3)
                   ' Persons appear in the XML in grid order, so persons(0) is the edited private
                   ' person.
                   Dim persons = Wizard.Create(form).Descendants(Ns + "Person").ToList()
                   Assert.Equal(2, persons.Count)
                   Dim document = persons(0).Descendants(Ns + "PersonDocument").Single()
                   Assert.Equal("Петров Иван Петрович", persons(0).Descendants(Ns + "Name").First().Value)
                   Assert.Equal("10", document.Element(Ns + "Code").Value)
                   Assert.Equal("Паспорт иностранного гражданина", document.Element(Ns + "Name").Value)
                   Dim foreign = persons(1).Descendants(Ns + "Foreign").Single()
                   Assert.Equal({"RN", "Address"}, foreign.Elements().Select(Function(e) e.Name.LocalName))
               End Sub)
    End Sub

    ''' <summary>
    ''' The second dialog reads MaskedTextBox1 before filling anything and restores that value
    ''' afterwards. If the dialog kept the first person's SNILS, both persons would carry
    ''' 12345678901. The expected result is that the second person has no SNILS element at all.
    ''' </summary>
    <Fact>
    Sub NewPersonDoesNotKeepThePreviousSnils()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   Wizard.GoToPage(form, 2)
                   Wizard.AddPerson(form, AddressOf Wizard.PrivatePerson)
                   Wizard.AddPerson(form, Sub(d)
                                              Dim snils = d.MaskedTextBox1.Text
                                              Wizard.PrivatePerson(d)
                                              d.MaskedTextBox1.Text = snils
                                          End Sub)
                   form.Button5.PerformClick()
                   Wizard.GoToPage(form, 6, 3)
                   ' The null-conditional ?.Value turns a missing SNILS element into Nothing, so
                   ' the assertion separates an absent SNILS from an empty one.
                   Dim snilses = Wizard.Create(form).Descendants(Ns + "PrivatePersonDetails").Select(Function(p) p.Element(Ns + "SNILS")?.Value)
                   Assert.Equal({"12345678901", Nothing}, snilses)
               End Sub)
    End Sub

    ''' <summary>
    ''' Two blanks are added, the first is edited through Dialog1 and Button12, and the second is
    ''' deleted with Button3. Only the edited number 77АА0000011 should reach the XML.
    ''' </summary>
    <Fact>
    Sub BlanksAreAddedEditedAndDeleted()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   Wizard.GoToPage(form, 5)
                   ' TextBox4 is filled first because page five keeps Button5 disabled without it,
                   ' and the test clicks Button5 at the end.
                   form.TextBox4.Text = "Текст"
                   Wizard.AddBlank(form, "77АА0000001")
                   Wizard.AddBlank(form, "77АА0000002")
                   form.ListBox1.SelectedIndex = 0
                   Ui.Answer(Of Dialog1)(Sub(d)
                                             Assert.Equal("77АА0000001", d.TextBox1.Text)
                                             d.TextBox1.Text = "77АА0000011"
                                         End Sub)
                   form.Button12.PerformClick()
                   form.ListBox1.SelectedIndex = 1
                   form.Button3.PerformClick()
                   form.Button5.PerformClick()
                   Dim blanks = Wizard.Create(form).Descendants(Ns + "Blank").Select(Function(b) b.Value)
                   Assert.Equal({"77АА0000011"}, blanks)
               End Sub)
    End Sub

    ''' <summary>
    ''' ComboBox3 index 2 selects act code 1030, the only code for which page six shows the
    ''' earlier-acts list. Three acts are added, the second is edited with Button13, and the third
    ''' is deleted with Button9.
    ''' </summary>
    <Fact>
    Sub EarlierActsAreAddedEditedAndDeleted()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   form.ComboBox3.SelectedIndex = 2
                   Wizard.GoToPage(form, 6)
                   AddAct(form, "1/2025", "123")
                   AddAct(form, "2/2025", "")
                   AddAct(form, "3/2025", "")
                   SelectRow(form.DataGridView2, 1)
                   Ui.Answer(Of Dialog3)(Sub(d)
                                             ' Only the date part is compared; the edit dialog
                                             ' must reopen with the 2025-11-20 value stored by
                                             ' AddAct.
                                             Assert.Equal(New Date(2025, 11, 20), d.DateTimePicker1.Value.Date)
                                             d.TextBox1.Text = "2а/2025"
                                         End Sub)
                   form.Button13.PerformClick()
                   SelectRow(form.DataGridView2, 2)
                   form.Button9.PerformClick()
                   Dim acts = Wizard.Create(form).Descendants(Ns + "OldAct").ToList()
                   Assert.Equal({"1/2025", "2а/2025"}, acts.Select(Function(a) a.Element(Ns + "DocRegnum").Value))
                   ' Dates go into the XML as yyyy-MM-dd, so 2025-11-20 from the picker is written
                   ' unchanged in that form.
                   Assert.Equal("2025-11-20", acts(1).Element(Ns + "DocDate").Value)
                   Assert.Equal("123", acts(0).Element(Ns + "ServerID").Value)
                   Assert.Null(acts(1).Element(Ns + "ServerID"))
               End Sub)
    End Sub

    <Fact>
    Sub NothingSelectedGivesAMessageAndChangesNothing()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   ' Act code 1030 is chosen so that page six has the earlier-acts grid for the
                   ' last part of this test.
                   form.ComboBox3.SelectedIndex = 2
                   Wizard.GoToPage(form, 2)
                   Wizard.AddPerson(form, AddressOf Wizard.PrivatePerson)
                   form.DataGridView1.ClearSelection()
                   form.Button4.PerformClick()
                   Assert.Equal(1, form.DataGridView1.Rows.Count)
                   form.Button5.PerformClick()
                   Wizard.GoToPage(form, 5, 3)
                   Wizard.AddBlank(form, "77АА0000001")
                   form.ListBox1.ClearSelected()
                   form.Button12.PerformClick()
                   form.Button3.PerformClick()
                   Assert.Equal(1, form.ListBox1.Items.Count)
                   Wizard.GoToPage(form, 6, 5)
                   AddAct(form, "1/2025", "")
                   form.DataGridView2.ClearSelection()
                   form.Button13.PerformClick()
                   form.Button9.PerformClick()
                   Assert.Equal(1, form.DataGridView2.Rows.Count)
                   ' Five clicks run with nothing selected, in this order: Button4 deletes a
                   ' person, Button12 edits a blank, Button3 deletes a blank, Button13 edits an
                   ' act, Button9 deletes an act. Each click gives its own delete or edit message
                   ' in that order, and every list keeps its one entry.
                   Assert.Equal({"Выберите запись для удаления", "Выберите запись для изменения", "Выберите запись для удаления",
                                 "Выберите запись для изменения", "Выберите запись для удаления"}, Ui.Messages)
               End Sub)
    End Sub
End Class
