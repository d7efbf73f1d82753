Imports XMLforOMS

''' <summary>The checks that the wizard's pages rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' On page one, TextBox15 stays yellow and blocks Button5 until filled. A 26-character TextBox1
    ''' and a 256-character TextBox3 each disable Button5 again, and TextBox3 turns yellow.
    ''' </summary>
    <Fact>
    Sub PageOneNeedsItsFieldsWithinTheirLengths()
        Ui.Run(Sub(form)
                   form.EditToolStripMenuItem.PerformClick()
                   form.TextBox1.Text = "15/2026"
                   form.TextBox8.Text = "Согласие"
                   Assert.False(form.Button5.Enabled)
                   Assert.Equal(Color.Yellow, form.TextBox15.BackColor)
                   form.TextBox15.Text = "0123456789"
                   Assert.True(form.Button5.Enabled)
                   form.TextBox1.Text = New String("1"c, 26)
                   Assert.False(form.Button5.Enabled)
                   form.TextBox1.Text = "15/2026"
                   form.TextBox3.Text = New String("я"c, 256)
                   Assert.False(form.Button5.Enabled)
                   Assert.Equal(Color.Yellow, form.TextBox3.BackColor)
               End Sub)
    End Sub

    <Fact>
    Sub PageFourNeedsARussianNameAndAnEmail()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   Wizard.GoToPage(form, 5)
                   form.Button6.PerformClick()
                   Assert.True(form.Button5.Enabled)
                   form.TextBox5.Text = "Ivanova Maria"
                   Assert.Equal(Color.Yellow, form.TextBox5.BackColor)
                   Assert.False(form.Button5.Enabled)
                   form.TextBox5.Text = "Иванова Мария Петровна"
                   form.TextBox6.Text = "Глава 1"
                   Assert.False(form.Button5.Enabled)
                   form.TextBox6.Text = "Глава администрации"
                   form.TextBox7.Text = "adm@mail"
                   Assert.Equal(Color.Yellow, form.TextBox7.BackColor)
                   Assert.False(form.Button5.Enabled)
                   form.TextBox7.Text = "adm@mail.ru"
                   Assert.True(form.Button5.Enabled)
               End Sub)
    End Sub

    <Fact>
    Sub PageFiveNeedsTheText()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   Wizard.GoToPage(form, 5)
                   Assert.False(form.Button5.Enabled)
                   form.TextBox4.Text = "Текст"
                   Assert.True(form.Button5.Enabled)
               End Sub)
    End Sub

    ''' <summary>
    ''' These cases accept up to 15 digits, or 13 digits with a comma and two decimals. Zero,
    ''' negatives, three decimals, 16 digits, 14 digits with two decimals, and words are all
    ''' rejected.
    ''' </summary>
    <Theory>
    <InlineData("1234567890123,45", True)>
    <InlineData("123456789012345", True)>
    <InlineData("0", False)>
    <InlineData("-5", False)>
    <InlineData("12,345", False)>
    <InlineData("1234567890123456", False)>
    <InlineData("12345678901234,56", False)>
    <InlineData("сто", False)>
    Sub MoneyTypeTakesPositiveAmountsWithACommaAndTwoDecimals(text As String, valid As Boolean)
        Ui.Run(Sub(form) Assert.Equal(valid, form.MoneyType(text)))
    End Sub

    ''' <summary>
    ''' The duty is 1000. An exemption of 600 enables TextBox10 and makes a reason required. A 500
    ''' refund brings the total to 1100, above 1000, so TextBox11 and TextBox9 turn yellow. With 400
    ''' the total is exactly 1000 and both fields pass. An exemption of 1200 alone is also over the
    ''' limit. Clearing the exemption disables TextBox10 and the page passes again.
    ''' </summary>
    <Fact>
    Sub ExemptionAndRefundStayWithinTheDutyAndNeedReasons()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   Wizard.GoToPage(form, 3)
                   form.TextBox2.Text = "1000"
                   form.TextBox9.Text = "600"
                   Assert.True(form.TextBox10.Enabled)
                   Assert.Equal(Color.Yellow, form.TextBox10.BackColor)
                   Assert.False(form.Button5.Enabled)
                   form.TextBox10.Text = "Льгота"
                   Assert.True(form.Button5.Enabled)
                   form.TextBox11.Text = "500"
                   form.TextBox12.Text = "Возврат"
                   Assert.Equal(Color.Yellow, form.TextBox11.BackColor)
                   Assert.Equal(Color.Yellow, form.TextBox9.BackColor)
                   Assert.False(form.Button5.Enabled)
                   form.TextBox11.Text = "400"
                   Assert.Equal(Color.White, form.TextBox9.BackColor)
                   Assert.True(form.Button5.Enabled)
                   form.TextBox9.Text = "1200"
                   Assert.Equal(Color.Yellow, form.TextBox9.BackColor)
                   form.TextBox9.Text = ""
                   Assert.False(form.TextBox10.Enabled)
                   Assert.True(form.Button5.Enabled)
               End Sub)
    End Sub

    ''' <summary>
    ''' With an empty list Button5 is disabled. With only the Russian organization added it can be
    ''' clicked, but it shows the receipt-mark message and stays on Panel2 instead of moving to
    ''' Panel3.
    ''' </summary>
    <Fact>
    Sub PageTwoNeedsSomeoneToReceiveTheDocument()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   Wizard.GoToPage(form, 2)
                   Assert.False(form.Button5.Enabled)
                   Wizard.AddPerson(form, AddressOf Wizard.RussianOrganization)
                   form.Button5.PerformClick()
                   Assert.StartsWith("Не установлена отметка в получении", Ui.Messages.Single())
                   Assert.True(form.Panel2.Visible)
                   Assert.False(form.Panel3.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Index 2 sets Label12 to 1030. Page six then shows Panel7, hides TextBox14 and labels Button5
    ''' "Создать", as the final step.
    ''' </summary>
    <Fact>
    Sub PageSixShowsEarlierActsForActCode1030Only()
        Ui.Run(Sub(form)
                   form.NewToolStripMenuItem.PerformClick()
                   form.ComboBox3.SelectedIndex = 2
                   Assert.Equal("1030", form.Label12.Text)
                   Wizard.GoToPage(form, 6)
                   Assert.True(form.Panel7.Visible)
                   Assert.False(form.TextBox14.Visible)
                   Assert.Equal("Создать", form.Button5.Text)
               End Sub)
    End Sub
End Class
