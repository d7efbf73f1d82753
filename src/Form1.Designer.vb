<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    ' Поля Panel1…Panel7, TextBox1…TextBox16 и другие объявлены в Form1.vb, Form1.CreateXml.vb и Form1.Checks.vb;
    ' здесь объявлены только элементы, которых там нет.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewImageColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.MenuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(760, 24)
        '
        'MenuToolStripMenuItem
        '
        Me.MenuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.EditToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.LoadReceiptToolStripMenuItem})
        Me.MenuToolStripMenuItem.Name = "MenuToolStripMenuItem"
        Me.MenuToolStripMenuItem.Text = "Меню"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Text = "Новые сведения"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Text = "Изменение сведений"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Text = "Отзыв сведений"
        '
        'LoadReceiptToolStripMenuItem
        '
        Me.LoadReceiptToolStripMenuItem.Name = "LoadReceiptToolStripMenuItem"
        Me.LoadReceiptToolStripMenuItem.Text = "Загрузить квитанцию"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Text = "О программе"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.TextBox15)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.DateTimePicker1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.ComboBox3)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Location = New System.Drawing.Point(12, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 410)
        Me.Panel1.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 10)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Регистрационный номер ЕИС изменяемых сведений"
        Me.Label27.Visible = False
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(330, 7)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(200, 20)
        Me.TextBox15.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Дата совершения нотариального действия"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(330, 42)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(150, 20)
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Номер в реестре нотариальных действий"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(330, 77)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(200, 20)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Вид нотариального действия"
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(330, 112)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(300, 20)
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Items.AddRange(New Object() {"Согласование в т.ч. оценки", "Договор об отчуждении недвижимости", _
            "Доверенности от имени юридического лица", "Доверенности от имени физического лица", "Завещания", _
            "Учредительные документы некоммерческих организаций, созданных адвокатами"})
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(640, 115)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 150)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Наименование документа"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(330, 147)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(390, 20)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 185)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Примечание"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(330, 182)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(390, 20)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.DataGridView1)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button11)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Location = New System.Drawing.Point(12, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(736, 410)
        Me.Panel2.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Лица, обратившиеся за совершением нотариального действия"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.DataGridView1.Location = New System.Drawing.Point(10, 30)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(710, 330)
        '
        'Column1
        '
        Me.Column1.HeaderText = ""
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 30
        '
        'Column2
        '
        Me.Column2.HeaderText = "Тип лица"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 150
        '
        'Column3
        '
        Me.Column3.HeaderText = "Наименование / ФИО"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 380
        '
        'Column4
        '
        Me.Column4.HeaderText = "Получатель"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 90
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(10, 370)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 28)
        Me.Button2.Text = "Добавить"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(110, 370)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(90, 28)
        Me.Button11.Text = "Изменить"
        Me.Button11.Enabled = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(210, 370)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(90, 28)
        Me.Button4.Text = "Удалить"
        Me.Button4.Enabled = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.TextBox2)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.TextBox9)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.TextBox10)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.TextBox11)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.TextBox12)
        Me.Panel3.Location = New System.Drawing.Point(12, 70)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(736, 410)
        Me.Panel3.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Государственная пошлина (тариф), руб."
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(330, 7)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(150, 20)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Сумма освобождения от уплаты, руб."
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(330, 42)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(150, 20)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Основание освобождения"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(330, 77)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(390, 20)
        Me.TextBox10.Enabled = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Сумма возврата, руб."
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(330, 112)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(150, 20)
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 150)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Основание возврата"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(330, 147)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(390, 20)
        Me.TextBox12.Enabled = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.TextBox5)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Controls.Add(Me.TextBox6)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.ComboBox2)
        Me.Panel4.Controls.Add(Me.Label18)
        Me.Panel4.Controls.Add(Me.TextBox7)
        Me.Panel4.Location = New System.Drawing.Point(12, 70)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(736, 410)
        Me.Panel4.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 10)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "ФИО должностного лица"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(330, 7)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(390, 20)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Должность"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(330, 42)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(390, 20)
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Субъект Российской Федерации"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(330, 77)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(390, 20)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Items.AddRange(New Object() {"01 Республика Адыгея", "02 Республика Башкортостан", _
            "03 Республика Бурятия", "04 Республика Алтай", "05 Республика Дагестан", _
            "06 Республика Ингушетия", "07 Кабардино-Балкарская Республика", "08 Республика Калмыкия", _
            "09 Карачаево-Черкесская Республика", "10 Республика Карелия", "11 Республика Коми", _
            "12 Республика Марий Эл", "13 Республика Мордовия", "14 Республика Саха (Якутия)", _
            "15 Республика Северная Осетия - Алания", "16 Республика Татарстан", "17 Республика Тыва", _
            "18 Удмуртская Республика", "19 Республика Хакасия", "20 Чеченская Республика", _
            "21 Чувашская Республика", "22 Алтайский край", "23 Краснодарский край", "24 Красноярский край", _
            "25 Приморский край", "26 Ставропольский край", "27 Хабаровский край", "28 Амурская область", _
            "29 Архангельская область", "30 Астраханская область", "31 Белгородская область", _
            "32 Брянская область", "33 Владимирская область", "34 Волгоградская область", _
            "35 Вологодская область", "36 Воронежская область", "37 Ивановская область", _
            "38 Иркутская область", "39 Калининградская область", "40 Калужская область", _
            "41 Камчатский край", "42 Кемеровская область", "43 Кировская область", "44 Костромская область", _
            "45 Курганская область", "46 Курская область", "47 Ленинградская область", "48 Липецкая область", _
            "49 Магаданская область", "50 Московская область", "51 Мурманская область", _
            "52 Нижегородская область", "53 Новгородская область", "54 Новосибирская область", _
            "55 Омская область", "56 Оренбургская область", "57 Орловская область", "58 Пензенская область", _
            "59 Пермский край", "60 Псковская область", "61 Ростовская область", "62 Рязанская область", _
            "63 Самарская область", "64 Саратовская область", "65 Сахалинская область", _
            "66 Свердловская область", "67 Смоленская область", "68 Тамбовская область", _
            "69 Тверская область", "70 Томская область", "71 Тульская область", "72 Тюменская область", _
            "73 Ульяновская область", "74 Челябинская область", "75 Забайкальский край", _
            "76 Ярославская область", "77 г. Москва", "78 г. Санкт-Петербург", _
            "79 Еврейская автономная область", "83 Ненецкий автономный округ", _
            "86 Ханты-Мансийский автономный округ - Югра", "87 Чукотский автономный округ", _
            "89 Ямало-Ненецкий автономный округ", "91 Республика Крым", "92 г. Севастополь", _
            "99 г. Байконур"})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 115)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Адрес электронной почты"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(330, 112)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(390, 20)
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.TextBox4)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.ListBox1)
        Me.Panel5.Controls.Add(Me.Button1)
        Me.Panel5.Controls.Add(Me.Button12)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Location = New System.Drawing.Point(12, 70)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(736, 410)
        Me.Panel5.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 10)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Текст нотариального документа"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(10, 30)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox4.Size = New System.Drawing.Size(710, 240)
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 280)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Номера бланков"
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(10, 300)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(300, 100)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(320, 300)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 28)
        Me.Button1.Text = "Добавить"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(320, 335)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(90, 28)
        Me.Button12.Text = "Изменить"
        Me.Button12.Enabled = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(320, 370)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 28)
        Me.Button3.Text = "Удалить"
        Me.Button3.Enabled = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Controls.Add(Me.TextBox13)
        Me.Panel6.Controls.Add(Me.Label25)
        Me.Panel6.Controls.Add(Me.TextBox14)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Location = New System.Drawing.Point(12, 70)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(736, 410)
        Me.Panel6.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 10)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Сведения об изменениях"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(10, 30)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(710, 20)
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 65)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Сведения о ранее совершенном нотариальном действии"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(10, 85)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(710, 20)
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.DataGridView2)
        Me.Panel7.Controls.Add(Me.Button8)
        Me.Panel7.Controls.Add(Me.Button13)
        Me.Panel7.Controls.Add(Me.Button9)
        Me.Panel7.Location = New System.Drawing.Point(10, 65)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(720, 340)
        Me.Panel7.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Ранее совершенные нотариальные действия"
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column5, Me.Column6, Me.Column7, Me.Column8})
        Me.DataGridView2.Location = New System.Drawing.Point(0, 20)
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(710, 270)
        '
        'Column5
        '
        Me.Column5.HeaderText = "Дата"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 100
        '
        'Column6
        '
        Me.Column6.HeaderText = "Номер в реестре"
        Me.Column6.Name = "Column6"
        Me.Column6.Width = 150
        '
        'Column7
        '
        Me.Column7.HeaderText = "Кем удостоверено"
        Me.Column7.Name = "Column7"
        Me.Column7.Width = 260
        '
        'Column8
        '
        Me.Column8.HeaderText = "Идентификатор сервера"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 140
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(0, 300)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(90, 28)
        Me.Button8.Text = "Добавить"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(100, 300)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(90, 28)
        Me.Button13.Text = "Изменить"
        Me.Button13.Enabled = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(200, 300)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(90, 28)
        Me.Button9.Text = "Удалить"
        Me.Button9.Enabled = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(22, 80)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Регистрационный номер ЕИС отзываемых сведений"
        Me.Label28.Visible = False
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(342, 77)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(200, 20)
        Me.TextBox16.Visible = False
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(12, 495)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(90, 28)
        Me.Button10.Text = "Очистить"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(462, 495)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(90, 28)
        Me.Button6.Text = "Назад"
        Me.Button6.Enabled = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(562, 495)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(90, 28)
        Me.Button5.Text = "Далее"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(662, 495)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(90, 28)
        Me.Button7.Text = "Выход"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "XML|*.xml"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "XML|*.xml"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(760, 535)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XMLforOMS - сведения для реестра нотариальных действий"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
