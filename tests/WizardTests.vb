Imports XMLforOMS

''' <summary>
''' Each test drives a fresh Form1 through Ui.Run, which fails the test on any message that starts
''' with the error prefix. The assembly turns off parallel tests because Ui's answer queue and
''' message list are shared module state.
''' </summary>
Public Class WizardTests

    <Fact>
    Sub NewReportIsSavedAndPassesTheSchema()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   ' The ActCode 1020 asserted below follows from this choice.
                   form.ComboBox3.SelectedIndex = 1
                   ' Fills pages 1-5 and stops on the last page, where TextBox13 is entered before
                   ' saving.
                   Wizard.GoToPage(form, 6)
                   Assert.False(form.Panel7.Visible)
                   form.TextBox13.Text = "Изменения"
                   ' On the last page Button5 creates the file, so Create saves through the dialog
                   ' instead of paging on.
                   Dim doc = Wizard.Create(form).Element(Ns + "Create").Element(Ns + "DocData")
                   Assert.Equal("2026-03-25", doc.Element(Ns + "DocDate").Value)
                   Assert.Equal("15/2026", doc.Element(Ns + "DocRegnum").Value)
                   Dim persons = doc.Element(Ns + "Persons").Elements(Ns + "Person").ToList()
                   Dim privatePerson = persons(0).Element(Ns + "PrivatePersonDetails")
                   Assert.Equal("1980-03-25", privatePerson.Element(Ns + "BirthDate").Value)
                   Assert.Equal("21", privatePerson.Element(Ns + "PersonDocument").Element(Ns + "Code").Value)
                   Assert.Equal("12345678901", privatePerson.Element(Ns + "SNILS").Value)
                   ' Persons keep the order they were added in: the private person first, then the
                   ' organization.
                   Assert.Equal("true", persons(0).Element(Ns + "DocRecipient").Value)
                   Assert.Equal("1027700132195", persons(1).Element(Ns + "OrganizationDetails").Element(Ns + "Russian").Element(Ns + "OGRN").Value)
                   Assert.Equal("false", persons(1).Element(Ns + "DocRecipient").Value)
                   Assert.Equal("1020", doc.Element(Ns + "ActType").Element(Ns + "ActCode").Value)
                   Assert.Equal("50", doc.Descendants(Ns + "RegionCode").Single().Value)
                   Dim payment = doc.Element(Ns + "Payment")
                   ' The duty was typed with a comma and comes back with a point.
                   Assert.Equal("1500.50", payment.Element(Ns + "Duty").Value)
                   Assert.Equal("Льгота", payment.Element(Ns + "ExemptReason").Value)
                   Assert.Equal("Изменения", doc.Element(Ns + "ChangesInfo").Value)
                   ' After a save the form is back at its start: the page is hidden, the menu is
                   ' enabled and the person grid is empty.
                   Assert.False(form.Panel6.Visible)
                   Assert.True(form.MenuToolStripMenuItem.Enabled)
                   Assert.Equal(0, form.DataGridView1.Rows.Count)
               End Sub)
    End Sub

    <Fact>
    Sub EditReportNamesTheEisNumberBeforeDocData()
        Ui.Run(Sub(form)
                   form.EditToolStripMenuItem.PerformClick()
                   form.TextBox15.Text = "0123456789"
                   Wizard.GoToPage(form, 6)
                   Dim edit = Wizard.Create(form).Element(Ns + "Edit")
                   ' Comparing the sequence of names checks their order as well as their presence.
                   Assert.Equal({"EISDocRegnum", "DocData"}, edit.Elements().Select(Function(e) e.Name.LocalName))
                   Assert.Equal("0123456789", edit.Element(Ns + "EISDocRegnum").Value)
               End Sub)
    End Sub

    <Fact>
    Sub WithdrawalHoldsOnlyTheEisNumber()
        Ui.Run(Sub(form)
                   form.DeleteToolStripMenuItem.PerformClick()
                   Assert.True(form.TextBox16.Visible)
                   ' Create clicks Button5 later, and PerformClick does nothing on a disabled
                   ' button, so typing the number must enable it.
                   Assert.False(form.Button5.Enabled)
                   form.TextBox16.Text = "9876543210"
                   Dim delete = Wizard.Create(form).Element(Ns + "Delete")
                   Assert.Equal("9876543210", delete.Elements().Single().Value)
               End Sub)
    End Sub

    <Fact>
    Sub CancelInTheSaveDialogLeavesTheLastFileAndTheForm()
        Ui.Run(Sub(form)
                   form.DeleteToolStripMenuItem.PerformClick()
                   form.TextBox16.Text = "EIS-A-111"
                   Wizard.Create(form)
                   ' The dialog keeps the first path, which the cancelled save below must leave
                   ' untouched.
                   Dim path = form.SaveFileDialog1.FileName
                   form.DeleteToolStripMenuItem.PerformClick()
                   form.TextBox16.Text = "EIS-B-222"
                   ' An empty fill with Cancel answers the save dialog as if it were dismissed.
                   Ui.Answer(Of Form)(Sub(f)
                                      End Sub, DialogResult.Cancel)
                   form.Button5.PerformClick()
                   Assert.Equal("EIS-A-111", XDocument.Load(path).Root.Element(Ns + "Delete").Value)
                   ' Exactly one completion message means the cancelled save reported none.
                   Assert.Single(Ui.Messages, "Создание XML-файла завершено")
                   ' The form stays on the withdrawal page with the new number still typed.
                   Assert.True(form.TextBox16.Visible)
                   Assert.Equal("EIS-B-222", form.TextBox16.Text)
               End Sub)
    End Sub

    <Fact>
    Sub OfficialDetailsComeBackOnTheNextReport()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   ' Stops with page 4 shown; that page is then filled by hand with values other
                   ' than the wizard's.
                   Wizard.GoToPage(form, 4)
                   form.TextBox5.Text = "Сидорова Анна Ивановна"
                   form.TextBox6.Text = "Специалист"
                   form.ComboBox2.SelectedIndex = 76
                   form.TextBox7.Text = "sidorova@adm.ru"
                   form.Button5.PerformClick()
                   ' Button10 empties the form. The second GoToPage stops before page 4 and does
                   ' not fill it, so the values read there must come back from the form.
                   form.Button10.PerformClick()
                   form.NewToolStripMenuItem.PerformClick()
                   Wizard.GoToPage(form, 4)
                   Assert.Equal("Сидорова Анна Ивановна", form.TextBox5.Text)
                   Assert.Equal("Специалист", form.TextBox6.Text)
                   ' Index 76 shows as this item text.
                   Assert.Equal("77 г. Москва", form.ComboBox2.Text)
                   Assert.Equal("sidorova@adm.ru", form.TextBox7.Text)
               End Sub)
    End Sub

    <Fact>
    Sub BackGoesAPageAndClearEmptiesTheForm()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   Wizard.GoToPage(form, 3)
                   ' Button6 steps back from page 3 to page 2.
                   form.Button6.PerformClick()
                   Assert.True(form.Panel2.Visible)
                   Assert.False(form.Panel3.Visible)
                   Assert.True(form.Button5.Enabled)
                   ' Button10 clears the form: the page closes, the grid and first text box empty,
                   ' the menu returns and Next is disabled.
                   form.Button10.PerformClick()
                   Assert.False(form.Panel2.Visible)
                   Assert.Equal(0, form.DataGridView1.Rows.Count)
                   Assert.Equal("", form.TextBox1.Text)
                   Assert.True(form.MenuToolStripMenuItem.Enabled)
                   Assert.False(form.Button5.Enabled)
               End Sub)
    End Sub
End Class
