' Builds an XML message from the form's current contents, saving it to a file the user chooses and
' encoding it with code page 1251, and keeps the payment fields' colours and enabled states in
' line with the duty amount. CreateXML reads the shared Persons list, the `doctype` value and many
' controls, then writes the elements in a fixed nested order. Check_Textbox9 and Check_Textbox11
' cross-check the exempt and return amounts against the duty in TextBox2, and every payment
' TextChanged handler runs both before CheckData. Button2_Click resets and shows Dialog2, then
' appends one Person and one matching DataGridView1 row per confirmed entry.
Imports System.Xml
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by CreateXML to the file name chosen in SaveFileDialog1 and kept after the method
    ''' returns.
    ''' </summary>
    Dim path As String

    ''' <summary>
    ''' These controls are declared WithEvents so that the Handles clauses in this file can attach
    ''' to their events.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Writes the message in one forward pass with XmlTextWriter, so every WriteStartElement must
    ''' be matched by a WriteEndElement in reverse order. The Delete branch and the normal path each
    ''' close the writer and then run MsgBox, ClearForm and CheckXML in that order.
    ''' </summary>
    Private Sub CreateXML()
        Try

            ' FileName is cleared before the dialog opens so that a cancelled dialog leaves it
            ' empty, and the emptiness test below then exits. Without this, a path from an earlier
            ' save would survive a cancel and be overwritten.
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.ShowDialog()
            If SaveFileDialog1.FileName = "" Then
                Exit Sub
            End If

            path = SaveFileDialog1.FileName
            ' WriteStartDocument emits the XML declaration with the writer's encoding, so the file
            ' declares the same code page it is written in.
            Dim resultDoc As New XmlTextWriter(path, System.Text.Encoding.GetEncoding(1251))
            resultDoc.WriteStartDocument()
            resultDoc.Formatting = Formatting.Indented
            resultDoc.Indentation = 8
            resultDoc.WriteStartElement("Message")

            resultDoc.WriteAttributeString("version", "2.1")
            resultDoc.WriteAttributeString("xmlns", "http://dev.triasoft.com/schemas/eis/eregistry/nact/2.0")
            resultDoc.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")

            resultDoc.WriteStartElement("MessageID")
            ' The default GUID text has 36 characters, including four hyphens. Removing the
            ' hyphens and upper-casing the result gives a 32-character uppercase hex MessageID,
            ' new for each file.
            Dim messageID As String = Guid.NewGuid.ToString
            messageID = Replace(messageID, "-", "")
            messageID = messageID.ToUpper
            resultDoc.WriteString(messageID)
            resultDoc.WriteEndElement()

            ' With `doctype` 1 or 2, the Create or Edit element stays open and the DocData block
            ' follows. Edit also carries the registry number from TextBox15. With 3, only Delete
            ' and the number from TextBox16 are written.
            Select Case doctype
                Case 1
                    resultDoc.WriteStartElement("Create")
                Case 2
                    resultDoc.WriteStartElement("Edit")
                    resultDoc.WriteStartElement("EISDocRegnum")
                    resultDoc.WriteString(TextBox15.Text)
                    resultDoc.WriteEndElement()
                Case 3
                    resultDoc.WriteStartElement("Delete")
                    resultDoc.WriteStartElement("EISDocRegnum")
                    resultDoc.WriteString(TextBox16.Text)
                    resultDoc.WriteEndElement()
                    ' The three end calls close EISDocRegnum, Delete and Message in that order, so
                    ' the Delete message is complete without any DocData.
                    resultDoc.WriteEndElement()
                    resultDoc.WriteEndElement()
                    resultDoc.Flush()
                    resultDoc.Close()
                    MsgBox("Создание XML-файла завершено")
                    ClearForm()
                    CheckXML()
                    Exit Sub
            End Select

            resultDoc.WriteStartElement("DocData")
            resultDoc.WriteAttributeString("version", "2.1")
            resultDoc.WriteStartElement("DocDate")
            ' Format "yyy" pads the year to at least three digits, so a four-digit year prints
            ' unchanged and the result is year-month-day with hyphens.
            resultDoc.WriteString(DateTimePicker1.Value.ToString("yyy-MM-dd"))
            resultDoc.WriteEndElement()

            resultDoc.WriteStartElement("DocRegnum")
            resultDoc.WriteString(TextBox1.Text)
            resultDoc.WriteEndElement()

            'Сведения о документе
            resultDoc.WriteStartElement("Persons")
            Dim ID As Person
            ' Writes one Person element per entry of Persons, in list order. An empty list still
            ' writes an empty Persons element.
            For Each ID In Persons
                With ID
                    resultDoc.WriteStartElement("Person")


                    ' Optional text fields follow one pattern: an element is written only when its
                    ' value is non-empty, so blank values leave no empty tag.
                    If .PersonType <> "" Then
                        resultDoc.WriteStartElement("PersonType")
                        resultDoc.WriteString(.PersonType)
                        resultDoc.WriteEndElement()
                    End If

                    ' PersonForm matches Dialog2.ComboBox1's index: 0 writes PrivatePersonDetails,
                    ' 1 writes OrganizationDetails with a Russian block, and any other value
                    ' writes a Foreign block.
                    If .PersonForm = 0 Then
                        'Физическое лицо
                        resultDoc.WriteStartElement("PrivatePersonDetails")

                        resultDoc.WriteStartElement("Name")
                        resultDoc.WriteString(.Name)
                        resultDoc.WriteEndElement()
                        If .NameLat <> "" Then
                            resultDoc.WriteStartElement("NameLat")
                            resultDoc.WriteString(.NameLat)
                            resultDoc.WriteEndElement()
                        End If

                        resultDoc.WriteStartElement("BirthDate")
                        ' BirthDate was stored by Button2_Click as "dd.MM.yyy" text. CDate parses
                        ' it back using the current culture, so the round trip depends on that
                        ' culture accepting day-first dotted dates.
                        resultDoc.WriteString(CDate(.BirthDate).ToString("yyy-MM-dd"))
                        resultDoc.WriteEndElement()

                        resultDoc.WriteStartElement("Address")
                        resultDoc.WriteString(.Address)
                        resultDoc.WriteEndElement()

                        resultDoc.WriteStartElement("PersonDocument")

                        resultDoc.WriteStartElement("Code")
                        ' The stored value is Dialog2.ComboBox3's selected index, and
                        ' PersonDocumentCode turns it into the text written as the code. The Name
                        ' element below carries the combo's item text.
                        resultDoc.WriteString(PersonDocumentCode(.PrivatePersonDocumentCode))
                        resultDoc.WriteEndElement()

                        resultDoc.WriteStartElement("Name")
                        resultDoc.WriteString(.PrivatePersonDocumentName)
                        resultDoc.WriteEndElement()

                        resultDoc.WriteStartElement("SeriesNumber")
                        resultDoc.WriteString(.PrivatePersonDocumentSeriesNumber)
                        resultDoc.WriteEndElement()

                        resultDoc.WriteStartElement("IssueDate")
                        resultDoc.WriteString(CDate(.PrivatePersonDocumentIssueDate).ToString("yyy-MM-dd"))
                        resultDoc.WriteEndElement()

                        resultDoc.WriteStartElement("Issuer")
                        resultDoc.WriteString(.PrivatePersonDocumentIssuer)
                        resultDoc.WriteEndElement()

                        ' Closes PersonDocument. INN and SNILS then follow as optional siblings
                        ' inside PrivatePersonDetails.
                        resultDoc.WriteEndElement()

                        If .INN <> "" Then
                            resultDoc.WriteStartElement("INN")
                            resultDoc.WriteString(.INN)
                            resultDoc.WriteEndElement()
                        End If

                        If .SNILS <> "" Then
                            resultDoc.WriteStartElement("SNILS")
                            resultDoc.WriteString(.SNILS)
                            resultDoc.WriteEndElement()
                        End If

                        resultDoc.WriteEndElement()
                    Else
                        'Юридическое лицо
                        resultDoc.WriteStartElement("OrganizationDetails")

                        resultDoc.WriteStartElement("Name")
                        resultDoc.WriteString(.Name)
                        resultDoc.WriteEndElement()

                        ' For a Russian organisation, OGRN, INN and Address are always written,
                        ' even when empty. In the Foreign block, the OGRN field is written under
                        ' the tag RN, and both it and INN are optional.
                        If .PersonForm = 1 Then


                            resultDoc.WriteStartElement("Russian")

                            resultDoc.WriteStartElement("OGRN")
                            resultDoc.WriteString(.OGRN)
                            resultDoc.WriteEndElement()

                            resultDoc.WriteStartElement("INN")
                            resultDoc.WriteString(.INN)
                            resultDoc.WriteEndElement()

                            resultDoc.WriteStartElement("Address")
                            resultDoc.WriteString(.Address)
                            resultDoc.WriteEndElement()

                            resultDoc.WriteEndElement()
                        Else
                            resultDoc.WriteStartElement("Foreign")
                            If .OGRN <> "" Then
                                resultDoc.WriteStartElement("RN")
                                resultDoc.WriteString(.OGRN)
                                resultDoc.WriteEndElement()
                            End If
                            If .INN <> "" Then
                                resultDoc.WriteStartElement("INN")
                                resultDoc.WriteString(.INN)
                                resultDoc.WriteEndElement()
                            End If
                            resultDoc.WriteStartElement("Address")
                            resultDoc.WriteString(.Address)
                            resultDoc.WriteEndElement()
                            resultDoc.WriteEndElement()
                        End If
                        ' Closes OrganizationDetails, which was opened before the Russian/Foreign
                        ' choice, so both branches share this one end call.
                        resultDoc.WriteEndElement()
                    End If

                    resultDoc.WriteStartElement("DocRecipient")
                    ' DocRecipient holds Dialog2.ComboBox2's index, where index 0 is the recipient
                    ' choice. So 0 writes "true" and every other index writes "false".
                    If .DocRecipient = 0 Then
                        resultDoc.WriteString("true")
                    Else
                        resultDoc.WriteString("false")
                    End If
                    resultDoc.WriteEndElement()

                    If .GenericDescription <> "" Then
                        resultDoc.WriteStartElement("GenericDescription")
                        resultDoc.WriteString(.GenericDescription)
                        resultDoc.WriteEndElement()
                    End If

                    resultDoc.WriteEndElement()
                End With
            Next
            resultDoc.WriteEndElement()

            'Суть акта 
            resultDoc.WriteStartElement("ActType")

            resultDoc.WriteStartElement("ActCode")
            ' ActCode is taken from Label12's displayed text rather than from an input box.
            resultDoc.WriteString(Label12.Text)
            resultDoc.WriteEndElement()

            resultDoc.WriteStartElement("DocName")
            resultDoc.WriteString(TextBox8.Text)
            resultDoc.WriteEndElement()

            resultDoc.WriteEndElement()

            'Тело акта 

            resultDoc.WriteStartElement("DocBody")
            resultDoc.WriteString(TextBox4.Text)
            resultDoc.WriteEndElement()
            'Бланки
            If ListBox1.Items.Count > 0 Then
                ' DocBlanks appears only when ListBox1 has at least one item, and each item's
                ' ToString text becomes one Blank element.
                resultDoc.WriteStartElement("DocBlanks")
                For Each bl In ListBox1.Items
                    resultDoc.WriteStartElement("Blank")
                    resultDoc.WriteString(bl.ToString)
                    resultDoc.WriteEndElement()
                Next
                resultDoc.WriteEndElement()
            End If

            'Сведения об удостоверившим акт
            resultDoc.WriteStartElement("ActCertifier")
            ' ActCertifier wraps LocalOfficial, and both stay open until the two end calls after
            ' Email.
            resultDoc.WriteStartElement("LocalOfficial")

            resultDoc.WriteStartElement("OfficialName")
            resultDoc.WriteString(TextBox5.Text)
            resultDoc.WriteEndElement()

            resultDoc.WriteStartElement("JobTitleFull")
            resultDoc.WriteString(TextBox6.Text)
            resultDoc.WriteEndElement()

            resultDoc.WriteStartElement("RegionCode")
            ' Writes only the first space-separated token of the combo text. For example, "12
            ' Name" writes "12". Empty combo text yields one empty token, so the element is empty.
            resultDoc.WriteString(Split(ComboBox2.Text, " ")(0))
            resultDoc.WriteEndElement()


            resultDoc.WriteStartElement("Email")
            resultDoc.WriteString(TextBox7.Text)
            resultDoc.WriteEndElement()


            resultDoc.WriteEndElement()
            resultDoc.WriteEndElement()

            'Данные о государственной пошлине 
            resultDoc.WriteStartElement("Payment")
            resultDoc.WriteStartElement("Duty")
            ' Commas are swapped for dots so that amounts typed with a decimal comma are written
            ' with a dot. For example, "1500,50" becomes "1500.50".
            resultDoc.WriteString(Replace(TextBox2.Text, ",", "."))
            resultDoc.WriteEndElement()

            If TextBox9.Text.Length > 0 Then
                resultDoc.WriteStartElement("Exempt")
                resultDoc.WriteString(Replace(TextBox9.Text, ",", "."))
                resultDoc.WriteEndElement()
            End If

            ' TextBox10 is enabled only while TextBox9 has text (see Check_Textbox9), so
            ' ExemptReason is written only alongside an exempt amount. The same holds for
            ' TextBox12 and ReturnReason.
            If TextBox10.Enabled Then
                If TextBox10.Text.Length > 0 Then
                    resultDoc.WriteStartElement("ExemptReason")
                    resultDoc.WriteString(TextBox10.Text)
                    resultDoc.WriteEndElement()
                End If
            End If

            If TextBox11.Text.Length > 0 Then
                resultDoc.WriteStartElement("Return")
                resultDoc.WriteString(Replace(TextBox11.Text, ",", "."))
                resultDoc.WriteEndElement()
            End If

            If TextBox12.Enabled Then
                If TextBox12.Text.Length > 0 Then
                    resultDoc.WriteStartElement("ReturnReason")
                    resultDoc.WriteString(TextBox12.Text)
                    resultDoc.WriteEndElement()
                End If
            End If

            ' Closes Payment, which always holds Duty. Exempt, ExemptReason, Return and
            ' ReturnReason inside it are each optional.
            resultDoc.WriteEndElement()

            If TextBox13.Text.Length > 0 Then
                'Только для актов об изменении
                resultDoc.WriteStartElement("ChangesInfo")
                resultDoc.WriteString(TextBox13.Text)
                resultDoc.WriteEndElement()

            End If

            ' Combo index 2 switches from a single free-text OldActInfo element to a list of
            ' OldAct records built from DataGridView2. Any other index uses the text box, and only
            ' when it is not empty.
            If ComboBox3.SelectedIndex <> 2 Then
                If TextBox14.Text.Length > 0 Then
                    resultDoc.WriteStartElement("OldActInfo")
                    resultDoc.WriteString(TextBox14.Text)
                    resultDoc.WriteEndElement()
                End If
            Else
                If DataGridView2.Rows.Count > 0 Then
                    resultDoc.WriteStartElement("OldActs")
                    For Each row As DataGridViewRow In DataGridView2.Rows
                        resultDoc.WriteStartElement("OldAct")
                        resultDoc.WriteStartElement("DocDate")
                        ' Each grid row gives one record: column 0 is a date reformatted as
                        ' year-month-day, columns 1 and 2 are written as text, and column 3
                        ' becomes ServerID only when its text is non-empty.
                        resultDoc.WriteString(CDate(row.Cells(0).Value).ToString("yyy-MM-dd"))
                        resultDoc.WriteEndElement()

                        resultDoc.WriteStartElement("DocRegnum")
                        resultDoc.WriteString(row.Cells(1).Value.ToString)
                        resultDoc.WriteEndElement()

                        resultDoc.WriteStartElement("ActCertifier")
                        resultDoc.WriteString(row.Cells(2).Value.ToString)
                        resultDoc.WriteEndElement()
                        If row.Cells(3).Value.ToString.Length > 0 Then
                            resultDoc.WriteStartElement("ServerID")
                            resultDoc.WriteString(row.Cells(3).Value.ToString)
                            resultDoc.WriteEndElement()
                        End If
                        resultDoc.WriteEndElement()
                    Next
                    resultDoc.WriteEndElement()
                End If
            End If


            If TextBox3.Text.Length > 0 Then
                resultDoc.WriteStartElement("Notes")
                resultDoc.WriteString(TextBox3.Text)
                resultDoc.WriteEndElement()
            End If

            resultDoc.WriteEndElement() '/DocData
            ' This closes whichever action element `doctype` opened: Create, or Edit.
            resultDoc.WriteEndElement() '/Create
            resultDoc.WriteEndElement() '/Message

            resultDoc.Flush()
            resultDoc.Close()
            MsgBox("Создание XML-файла завершено")

            ' ClearForm runs only after the writer is closed and the success message has been
            ' shown, and CheckXML runs after ClearForm.
            ClearForm()

            CheckXML()
        Catch ex As Exception
            ' Any exception while building the file shows its message and then ends the whole
            ' application.
            MsgBox("Ошибка. " + ex.Message)
            Application.Exit()
        End Try

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Check_Textbox9()
        Check_Textbox11()
        CheckData()
    End Sub


    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        CheckData()
    End Sub

    ''' <summary>
    ''' Checks the exempt amount in TextBox9 and colours invalid input yellow. The amount must pass
    ''' MoneyType, must not exceed the duty in TextBox2, and when TextBox11 also passes MoneyType,
    ''' the two together must not exceed the duty. For example, with duty 1000, exempt 600 and
    ''' return 300, the total is 900 and both boxes turn white; with return 500, the total is 1100
    ''' and TextBox9 turns yellow.
    ''' </summary>
    Private Sub Check_Textbox9()
        'неосвобождение
        If TextBox9.Text.Length > 0 Then
            ' A non-empty exempt amount enables the reason box, and the reason box stays yellow
            ' until text is entered.
            TextBox10.Enabled = True
            If TextBox10.Text.Length > 0 Then
                TextBox10.BackColor = Color.White
            Else
                TextBox10.BackColor = Color.Yellow
            End If

            If MoneyType(TextBox9.Text) Then
                ' If the duty text fails MoneyType, TextBox9 keeps whatever colour it already had,
                ' because no branch sets it.
                If MoneyType(TextBox2.Text) Then
                    If CDbl(TextBox9.Text) <= CDbl(TextBox2.Text) Then
                        If MoneyType(TextBox11.Text) Then
                            If CDbl(TextBox9.Text) + CDbl(TextBox11.Text) <= CDbl(TextBox2.Text) Then
                                TextBox9.BackColor = Color.White
                                ' The sum check only turns its own box yellow, but it also clears
                                ' the partner box to white when the pair fits. Because of this,
                                ' the TextChanged handlers run both checks to keep the two boxes
                                ' consistent.
                                TextBox11.BackColor = Color.White
                            Else
                                TextBox9.BackColor = Color.Yellow
                            End If
                        Else
                            TextBox9.BackColor = Color.White
                        End If


                    Else
                        TextBox9.BackColor = Color.Yellow
                    End If
                End If
            Else
                TextBox9.BackColor = Color.Yellow
            End If

        Else
            ' Clearing the exempt amount disables the reason box and resets its colour, so
            ' CreateXML then skips ExemptReason.
            TextBox9.BackColor = Color.White
            TextBox10.Enabled = False
            TextBox10.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Check_Textbox9 runs before Check_Textbox11, so the final colours reflect both cross-checks.
    ''' CheckData runs last, after the colours and enabled states are updated.
    ''' </summary>
    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox9.TextChanged
        Check_Textbox9()
        Check_Textbox11()
        CheckData()
    End Sub

    ''' <summary>
    ''' Mirrors Check_Textbox9 for the return amount in TextBox11 and its reason box TextBox12,
    ''' using the same duty limit and the same combined-sum rule.
    ''' </summary>
    Private Sub Check_Textbox11()
        If TextBox11.Text.Length > 0 Then
            TextBox12.Enabled = True
            If TextBox12.Text.Length > 0 Then
                TextBox12.BackColor = Color.White
            Else
                TextBox12.BackColor = Color.Yellow
            End If

            If MoneyType(TextBox11.Text) Then
                If MoneyType(TextBox2.Text) Then
                    If CDbl(TextBox11.Text) <= CDbl(TextBox2.Text) Then
                        If MoneyType(TextBox9.Text) Then
                            If CDbl(TextBox9.Text) + CDbl(TextBox11.Text) <= CDbl(TextBox2.Text) Then
                                TextBox11.BackColor = Color.White
                                TextBox9.BackColor = Color.White
                            Else
                                TextBox11.BackColor = Color.Yellow
                            End If
                        Else
                            TextBox11.BackColor = Color.White
                        End If
                    Else
                        TextBox11.BackColor = Color.Yellow
                    End If
                End If
            Else
                TextBox11.BackColor = Color.Yellow
            End If

        Else
            TextBox11.BackColor = Color.White
            TextBox12.Enabled = False
            TextBox12.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Here the order is reversed so that the box being edited is checked first. Its partner is
    ''' checked next, then CheckData runs.
    ''' </summary>
    Private Sub TextBox11_TextChanged(sender As Object, e As EventArgs) Handles TextBox11.TextChanged
        Check_Textbox11()
        Check_Textbox9()
        CheckData()
    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        CheckData()
    End Sub


    Private Sub TextBox12_TextChanged(sender As Object, e As EventArgs) Handles TextBox12.TextChanged
        CheckData()
    End Sub

    ''' <summary>
    ''' Dialog2 is used through its default form instance, so its fields keep the previous entry's
    ''' values. Every field is reset before the dialog is shown, and ComboBox3 is preset to index
    ''' 11.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dialog2.ComboBox1.SelectedIndex = 0
            Dialog2.TextBox1.Text = ""
            Dialog2.TextBox2.Text = ""
            Dialog2.TextBox3.Text = ""
            Dialog2.TextBox4.Text = ""
            Dialog2.TextBox5.Text = ""
            Dialog2.TextBox6.Text = ""
            Dialog2.TextBox7.Text = ""
            Dialog2.TextBox8.Text = ""
            Dialog2.TextBox9.Text = ""
            Dialog2.MaskedTextBox1.Text = ""
            Dialog2.TextBox11.Text = ""
            Dialog2.TextBox12.Text = ""
            Dialog2.TextBox13.Text = ""
            Dialog2.ComboBox2.SelectedIndex = 0
            Dialog2.ComboBox3.SelectedIndex = 11
            Dialog2.DateTimePicker1.Value = Date.Now
            Dialog2.DateTimePicker2.Value = Date.Now

            Dialog2.ShowDialog()
            ' Nothing is added unless the dialog returns OK. A confirmed entry appends one Person
            ' to Persons and one row to DataGridView1, so the two grow together.
            If Dialog2.DialogResult = Windows.Forms.DialogResult.OK Then
                Dim img As Image
                Dim nametemp, type As String
                Dim recipient As Boolean
                ' ComboBox2 index 0 marks the person as a document recipient. The grid row then
                ' shows the "ok" resource image and True; any other index shows the "none" image
                ' and False.
                If Dialog2.ComboBox2.SelectedIndex = 0 Then
                    img = My.Resources.ok
                    recipient = True
                Else
                    img = My.Resources.none
                    recipient = False
                End If

                ' Index 0 builds a private person from the personal fields. Dates are stored as
                ' "dd.MM.yyy" text, and SNILS is stored with spaces and hyphens removed. Indexes 1
                ' and 2 take the same organisation fields and differ only in the stored
                ' PersonForm.
                Select Case Dialog2.ComboBox1.SelectedIndex
                    Case 0
                        Persons.Add(New Person With {.PersonType = Dialog2.TextBox1.Text,
                                                     .PersonForm = Dialog2.ComboBox1.SelectedIndex,
                                                     .Name = Dialog2.TextBox2.Text,
                                                     .NameLat = Dialog2.TextBox3.Text,
                                                     .BirthDate = Dialog2.DateTimePicker1.Value.ToString("dd.MM.yyy"),
                                                    .SNILS = Dialog2.MaskedTextBox1.Text.Replace(" ", "").Replace("-", ""),
                                                    .INN = Dialog2.TextBox11.Text,
                                                     .Address = Dialog2.TextBox4.Text,
                                                     .PrivatePersonDocumentCode = Dialog2.ComboBox3.SelectedIndex,
                                                     .PrivatePersonDocumentName = CStr(Dialog2.ComboBox3.SelectedItem),
                                                     .PrivatePersonDocumentSeriesNumber = Dialog2.TextBox12.Text,
                                                     .PrivatePersonDocumentIssueDate = Dialog2.DateTimePicker2.Value.ToString("dd.MM.yyy"),
                                                     .PrivatePersonDocumentIssuer = Dialog2.TextBox13.Text,
                                                     .GenericDescription = Dialog2.TextBox9.Text,
                                                     .DocRecipient = Dialog2.ComboBox2.SelectedIndex
                                                     })
                        ' The grid's display name joins the person's name with the birth date. For
                        ' organisations, the name alone is used.
                        nametemp = Dialog2.TextBox2.Text + ", Дата рождения: " + Dialog2.DateTimePicker1.Value.ToString("dd.MM.yyy")
                    Case 1

                        Persons.Add(New Person With {.PersonType = Dialog2.TextBox1.Text,
                                                     .PersonForm = Dialog2.ComboBox1.SelectedIndex,
                                                     .Name = Dialog2.TextBox5.Text,
                                                     .OGRN = Dialog2.TextBox6.Text,
                                                     .INN = Dialog2.TextBox7.Text,
                                                     .Address = Dialog2.TextBox8.Text,
                                                     .GenericDescription = Dialog2.TextBox9.Text,
                                                     .DocRecipient = Dialog2.ComboBox2.SelectedIndex
                                                     })
                        nametemp = Dialog2.TextBox5.Text
                    Case 2
                        Persons.Add(New Person With {.PersonType = Dialog2.TextBox1.Text,
                                                     .PersonForm = Dialog2.ComboBox1.SelectedIndex,
                                                     .Name = Dialog2.TextBox5.Text,
                                                     .OGRN = Dialog2.TextBox6.Text,
                                                     .INN = Dialog2.TextBox7.Text,
                                                     .Address = Dialog2.TextBox8.Text,
                                                     .GenericDescription = Dialog2.TextBox9.Text,
                                                     .DocRecipient = Dialog2.ComboBox2.SelectedIndex
                                                     })
                        nametemp = Dialog2.TextBox5.Text
                End Select
                type = Dialog2.TextBox1.Text

                ' The row's cell values follow the grid's column order: icon, person type, display
                ' name, recipient flag.
                Dim arr As Object() = {img, type, nametemp, recipient}
                DataGridView1.Rows.Add(arr)

                ' After an add the grid has at least one row, so the edit buttons are enabled and
                ' the newly added last row is selected.
                If DataGridView1.Rows.Count = 0 Then
                    Button5.Enabled = False
                    Button4.Enabled = False
                    Button11.Enabled = False
                Else
                    Button5.Enabled = True
                    Button4.Enabled = True
                    Button11.Enabled = True
                    DataGridView1.Rows(DataGridView1.Rows.Count - 1).Selected = True
                End If

            End If

        Catch ex As Exception
            MsgBox("Ошибка. " + ex.Message)
            Application.Exit()
        End Try

    End Sub

End Class
