''' <summary>
''' Лицо, обратившееся за совершением нотариального действия. Кнопки ОК и Отмена задают
''' DialogResult сами (Dialog2.Designer.vb).
''' </summary>
Public Class Dialog2

    ''' <summary>
    ''' Физическому лицу соответствует Panel1, юридическому Panel2; подпись Label8 зависит от того,
    ''' российское это лицо или иностранное, как в Button11_Click формы Form1.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Panel1.Visible = (ComboBox1.SelectedIndex = 0)
        Panel2.Visible = (ComboBox1.SelectedIndex <> 0)
        If ComboBox1.SelectedIndex = 1 Then
            Label8.Text = "ОГРН юридического лица"
        Else
            Label8.Text = "Регистрационный номер юридического лица"
        End If
    End Sub
End Class
