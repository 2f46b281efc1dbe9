<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formАнализПроводки
    Inherits galdelix.Controls.FormDefault

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formАнализПроводки))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.idГруппа = New galdelix.Controls.MyComboBox()
        Me.ButНайтиДебет0 = New System.Windows.Forms.Button()
        Me.Шаблон = New galdelix.Controls.MyTextbox()
        Me.Sections = New System.Windows.Forms.TableLayoutPanel()
        Me.Section1 = New System.Windows.Forms.Panel()
        Me.Группа1562 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.idПроводка = New galdelix.Controls.MyTextbox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Сумма = New galdelix.Controls.MyTextbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Nдок = New galdelix.Controls.MyTextbox()
        Me.idСтатусДокумента = New galdelix.Controls.MyComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Надпись1555 = New System.Windows.Forms.Label()
        Me.Дата = New galdelix.Controls.MyDateTimePicker()
        Me.Вкл = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LabelMsg = New System.Windows.Forms.Label()
        Me.Section0 = New System.Windows.Forms.Panel()
        Me.groupTabs = New System.Windows.Forms.TabControl()
        Me.Данные = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Группа1564 = New System.Windows.Forms.GroupBox()
        Me.MyPanelTable1 = New galdelix.Controls.MyPanelTable()
        Me.Дебитор = New galdelix.Controls.MyTextbox()
        Me.СчетДебет = New galdelix.Controls.MyComboBox()
        Me.ListBoxДебет = New galdelix.Controls.MyComboBox()
        Me.Описание = New galdelix.Controls.MyTextbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MyPanelTable2 = New galdelix.Controls.MyPanelTable()
        Me.Кредитор = New galdelix.Controls.MyTextbox()
        Me.СчетКредит = New galdelix.Controls.MyComboBox()
        Me.ListBoxКредит = New galdelix.Controls.MyComboBox()
        Me.ButНайтиКредит0 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ButSaveШаблон = New System.Windows.Forms.Button()
        Me.Дополнение = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ИмпортДатаОбновления = New galdelix.Controls.MyDateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ИмпортКомпьютер = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ИмпортПользователь = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ИмпортID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ДебиторID = New galdelix.Controls.MyTextbox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.КредиторID = New galdelix.Controls.MyTextbox()
        Me.Изменение = New System.Windows.Forms.TabPage()
        Me.MyDataGridView1 = New galdelix.MyDataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.MyComboBox1 = New galdelix.Controls.MyComboBox()
        Me.PageNavigator1 = New galdelix.Controls.PageNavigator()
        Me.Sections.SuspendLayout()
        Me.Section1.SuspendLayout()
        Me.Группа1562.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Section0.SuspendLayout()
        Me.groupTabs.SuspendLayout()
        Me.Данные.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Группа1564.SuspendLayout()
        Me.MyPanelTable1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.MyPanelTable2.SuspendLayout()
        Me.Дополнение.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Изменение.SuspendLayout()
        CType(Me.MyDataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BackgroundWorker1
        '
        '
        'ToolTip1
        '
        '
        'idГруппа
        '
        Me.idГруппа.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.TableLayoutPanel2.SetColumnSpan(Me.idГруппа, 3)
        Me.idГруппа.FormattingEnabled = True
        Me.idГруппа.Location = New System.Drawing.Point(160, 68)
        Me.idГруппа.My_Caption = ""
        Me.idГруппа.My_ConnectionID = -1
        Me.idГруппа.My_DataSource = "Combobox_ALL_*"
        Me.idГруппа.My_Fields = Nothing
        Me.idГруппа.My_Filter = ""
        Me.idГруппа.My_IsAddBlankRow = True
        Me.idГруппа.My_IsAutoComplateMode = True
        Me.idГруппа.My_Name = "idГруппа"
        Me.idГруппа.My_SQL = ""
        Me.idГруппа.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.Combobox_ALL
        Me.idГруппа.Name = "idГруппа"
        Me.idГруппа.Size = New System.Drawing.Size(438, 25)
        Me.idГруппа.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.idГруппа, "При расчетах к этой записи добавить еще ряд проводок. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Например, получение выручки, с" & _
                "писать работы, оформить банковские расходы и т.п.")
        '
        'ButНайтиДебет0
        '
        Me.ButНайтиДебет0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButНайтиДебет0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButНайтиДебет0.Location = New System.Drawing.Point(378, 35)
        Me.ButНайтиДебет0.Name = "ButНайтиДебет0"
        Me.ButНайтиДебет0.Size = New System.Drawing.Size(57, 33)
        Me.ButНайтиДебет0.TabIndex = 27
        Me.ButНайтиДебет0.Text = "Найти"
        Me.ToolTip1.SetToolTip(Me.ButНайтиДебет0, "Найти запись, где счет по дебету равен 0")
        Me.ButНайтиДебет0.UseVisualStyleBackColor = True
        '
        'Шаблон
        '
        Me.Шаблон.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Шаблон.ForeColor = System.Drawing.Color.Black
        Me.Шаблон.Location = New System.Drawing.Point(3, 372)
        Me.Шаблон.Multiline = True
        Me.Шаблон.My_Caption = ""
        Me.Шаблон.My_ConnectionID = -1
        Me.Шаблон.My_Fields = Nothing
        Me.Шаблон.My_Format = Nothing
        Me.Шаблон.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.Шаблон.My_IsMultiselect = False
        Me.Шаблон.My_Name = "Шаблон"
        Me.Шаблон.My_RegularExpression = ""
        Me.Шаблон.My_SQL = ""
        Me.Шаблон.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Шаблон.My_WaterMarkText = ""
        Me.Шаблон.Name = "Шаблон"
        Me.Шаблон.Size = New System.Drawing.Size(448, 36)
        Me.Шаблон.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.Шаблон, resources.GetString("Шаблон.ToolTip"))
        '
        'Sections
        '
        Me.Sections.ColumnCount = 1
        Me.Sections.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Sections.Controls.Add(Me.Section1, 0, 0)
        Me.Sections.Controls.Add(Me.Section0, 0, 1)
        Me.Sections.Controls.Add(Me.PageNavigator1, 0, 3)
        Me.Sections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Sections.Location = New System.Drawing.Point(0, 0)
        Me.Sections.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Sections.Name = "Sections"
        Me.Sections.RowCount = 4
        Me.Sections.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Sections.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Sections.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Sections.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Sections.Size = New System.Drawing.Size(922, 655)
        Me.Sections.TabIndex = 1
        '
        'Section1
        '
        Me.Section1.AutoScroll = True
        Me.Section1.AutoSize = True
        Me.Section1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Section1.Controls.Add(Me.Группа1562)
        Me.Section1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Section1.Location = New System.Drawing.Point(3, 2)
        Me.Section1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Section1.Name = "Section1"
        Me.Section1.Size = New System.Drawing.Size(916, 154)
        Me.Section1.TabIndex = 0
        '
        'Группа1562
        '
        Me.Группа1562.AutoSize = True
        Me.Группа1562.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Группа1562.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Группа1562.Controls.Add(Me.TableLayoutPanel2)
        Me.Группа1562.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Группа1562.Location = New System.Drawing.Point(0, 0)
        Me.Группа1562.Margin = New System.Windows.Forms.Padding(4)
        Me.Группа1562.Name = "Группа1562"
        Me.Группа1562.Padding = New System.Windows.Forms.Padding(0)
        Me.Группа1562.Size = New System.Drawing.Size(916, 154)
        Me.Группа1562.TabIndex = 11
        Me.Группа1562.TabStop = False
        Me.Группа1562.Text = "Реквизиты документа"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 6
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.idПроводка, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label8, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Сумма, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Nдок, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.idСтатусДокумента, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label7, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Надпись1555, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Дата, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Вкл, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.idГруппа, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelMsg, 0, 3)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 18)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(916, 136)
        Me.TableLayoutPanel2.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(88, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Код (ID):"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'idПроводка
        '
        Me.idПроводка.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.idПроводка.Enabled = False
        Me.idПроводка.ForeColor = System.Drawing.Color.Black
        Me.idПроводка.Location = New System.Drawing.Point(160, 4)
        Me.idПроводка.My_Caption = ""
        Me.idПроводка.My_ConnectionID = 0
        Me.idПроводка.My_Fields = Nothing
        Me.idПроводка.My_Format = Nothing
        Me.idПроводка.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.idПроводка.My_IsMultiselect = False
        Me.idПроводка.My_Name = "idПроводка"
        Me.idПроводка.My_RegularExpression = ""
        Me.idПроводка.My_SQL = ""
        Me.idПроводка.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.idПроводка.My_WaterMarkText = ""
        Me.idПроводка.Name = "idПроводка"
        Me.idПроводка.Size = New System.Drawing.Size(116, 25)
        Me.idПроводка.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(98, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 17)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Номер:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Сумма
        '
        Me.Сумма.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Сумма.ForeColor = System.Drawing.Color.Black
        Me.Сумма.Location = New System.Drawing.Point(695, 3)
        Me.Сумма.My_Caption = ""
        Me.Сумма.My_ConnectionID = -1
        Me.Сумма.My_Fields = Nothing
        Me.Сумма.My_Format = "#,0.00"
        Me.Сумма.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Numeric
        Me.Сумма.My_IsMultiselect = False
        Me.Сумма.My_Name = "Сумма"
        Me.Сумма.My_RegularExpression = "^([0-9-\.\,]{0,16}|([0-9]{0,16}))$"
        Me.Сумма.My_SQL = ""
        Me.Сумма.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Сумма.My_WaterMarkText = ""
        Me.Сумма.Name = "Сумма"
        Me.Сумма.Size = New System.Drawing.Size(218, 28)
        Me.Сумма.TabIndex = 9
        Me.Сумма.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(604, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 22)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Сумма:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Nдок
        '
        Me.Nдок.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Nдок.ForeColor = System.Drawing.Color.Black
        Me.Nдок.Location = New System.Drawing.Point(160, 37)
        Me.Nдок.My_Caption = ""
        Me.Nдок.My_ConnectionID = 0
        Me.Nдок.My_Fields = Nothing
        Me.Nдок.My_Format = Nothing
        Me.Nдок.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.Nдок.My_IsMultiselect = False
        Me.Nдок.My_Name = "Nдок"
        Me.Nдок.My_RegularExpression = ""
        Me.Nдок.My_SQL = ""
        Me.Nдок.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Nдок.My_WaterMarkText = ""
        Me.Nдок.Name = "Nдок"
        Me.Nдок.Size = New System.Drawing.Size(116, 25)
        Me.Nдок.TabIndex = 2
        '
        'idСтатусДокумента
        '
        Me.idСтатусДокумента.FormattingEnabled = True
        Me.idСтатусДокумента.Location = New System.Drawing.Point(348, 3)
        Me.idСтатусДокумента.My_Caption = ""
        Me.idСтатусДокумента.My_ConnectionID = -1
        Me.idСтатусДокумента.My_DataSource = "Combobox_ALL_*"
        Me.idСтатусДокумента.My_Fields = Nothing
        Me.idСтатусДокумента.My_Filter = ""
        Me.idСтатусДокумента.My_IsAddBlankRow = True
        Me.idСтатусДокумента.My_IsAutoComplateMode = True
        Me.idСтатусДокумента.My_Name = "idСтатусДокумента"
        Me.idСтатусДокумента.My_SQL = ""
        Me.idСтатусДокумента.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.Combobox_ALL
        Me.idСтатусДокумента.Name = "idСтатусДокумента"
        Me.idСтатусДокумента.Size = New System.Drawing.Size(250, 25)
        Me.idСтатусДокумента.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(282, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 17)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Статус:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Надпись1555
        '
        Me.Надпись1555.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Надпись1555.AutoSize = True
        Me.Надпись1555.ForeColor = System.Drawing.Color.Black
        Me.Надпись1555.Location = New System.Drawing.Point(296, 41)
        Me.Надпись1555.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Надпись1555.Name = "Надпись1555"
        Me.Надпись1555.Size = New System.Drawing.Size(45, 17)
        Me.Надпись1555.TabIndex = 0
        Me.Надпись1555.Text = "Дата:"
        Me.Надпись1555.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Дата
        '
        Me.Дата.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Дата.Location = New System.Drawing.Point(348, 37)
        Me.Дата.Name = "Дата"
        Me.Дата.Size = New System.Drawing.Size(250, 25)
        Me.Дата.TabIndex = 3
        Me.Дата.Value = New Date(2013, 7, 21, 17, 48, 3, 437)
        '
        'Вкл
        '
        Me.Вкл.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Вкл.AutoSize = True
        Me.Вкл.Enabled = False
        Me.Вкл.Location = New System.Drawing.Point(696, 39)
        Me.Вкл.Margin = New System.Windows.Forms.Padding(4)
        Me.Вкл.Name = "Вкл"
        Me.Вкл.Size = New System.Drawing.Size(143, 21)
        Me.Вкл.TabIndex = 8
        Me.Вкл.Text = "Включить в учет"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(151, 17)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Групповая операция:"
        '
        'LabelMsg
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.LabelMsg, 6)
        Me.LabelMsg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelMsg.Location = New System.Drawing.Point(3, 96)
        Me.LabelMsg.Name = "LabelMsg"
        Me.LabelMsg.Size = New System.Drawing.Size(910, 23)
        Me.LabelMsg.TabIndex = 27
        Me.LabelMsg.Text = "У вас есть операции с нулевыми счетами. Для их поиска нажмите кнопки с цифрами в " & _
            "разделах ДЕБИТОР или КРЕДИТОР"
        Me.LabelMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelMsg.Visible = False
        '
        'Section0
        '
        Me.Section0.AutoScroll = True
        Me.Section0.AutoSize = True
        Me.Section0.Controls.Add(Me.groupTabs)
        Me.Section0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Section0.Location = New System.Drawing.Point(3, 160)
        Me.Section0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Section0.Name = "Section0"
        Me.Section0.Size = New System.Drawing.Size(916, 458)
        Me.Section0.TabIndex = 3
        '
        'groupTabs
        '
        Me.groupTabs.Controls.Add(Me.Данные)
        Me.groupTabs.Controls.Add(Me.Дополнение)
        Me.groupTabs.Controls.Add(Me.Изменение)
        Me.groupTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupTabs.ForeColor = System.Drawing.Color.Black
        Me.groupTabs.Location = New System.Drawing.Point(0, 0)
        Me.groupTabs.Margin = New System.Windows.Forms.Padding(4)
        Me.groupTabs.Name = "groupTabs"
        Me.groupTabs.SelectedIndex = 0
        Me.groupTabs.Size = New System.Drawing.Size(916, 458)
        Me.groupTabs.TabIndex = 9
        '
        'Данные
        '
        Me.Данные.AutoScroll = True
        Me.Данные.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Данные.Controls.Add(Me.TableLayoutPanel1)
        Me.Данные.ForeColor = System.Drawing.Color.Black
        Me.Данные.Location = New System.Drawing.Point(4, 26)
        Me.Данные.Margin = New System.Windows.Forms.Padding(4)
        Me.Данные.Name = "Данные"
        Me.Данные.Size = New System.Drawing.Size(908, 428)
        Me.Данные.TabIndex = 1
        Me.Данные.Text = "Данные"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Группа1564, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Описание, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Шаблон, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.ButSaveШаблон, 1, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(908, 428)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'Группа1564
        '
        Me.Группа1564.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.Группа1564.Controls.Add(Me.MyPanelTable1)
        Me.Группа1564.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Группа1564.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Группа1564.ForeColor = System.Drawing.Color.Black
        Me.Группа1564.Location = New System.Drawing.Point(4, 4)
        Me.Группа1564.Margin = New System.Windows.Forms.Padding(4)
        Me.Группа1564.Name = "Группа1564"
        Me.Группа1564.Padding = New System.Windows.Forms.Padding(4)
        Me.Группа1564.Size = New System.Drawing.Size(446, 172)
        Me.Группа1564.TabIndex = 0
        Me.Группа1564.TabStop = False
        Me.Группа1564.Text = "ДЕБИТОР (получатель)"
        '
        'MyPanelTable1
        '
        Me.MyPanelTable1.ColumnCount = 2
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.Controls.Add(Me.Дебитор, 0, 2)
        Me.MyPanelTable1.Controls.Add(Me.СчетДебет, 0, 0)
        Me.MyPanelTable1.Controls.Add(Me.ListBoxДебет, 0, 1)
        Me.MyPanelTable1.Controls.Add(Me.ButНайтиДебет0, 1, 1)
        Me.MyPanelTable1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanelTable1.Location = New System.Drawing.Point(4, 22)
        Me.MyPanelTable1.My_AutoFormat = False
        Me.MyPanelTable1.My_Command = galdelix.Controls.MyPanelTable.ObjectCommand.None
        Me.MyPanelTable1.My_GroupID = Nothing
        Me.MyPanelTable1.Name = "MyPanelTable1"
        Me.MyPanelTable1.RowCount = 3
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MyPanelTable1.Size = New System.Drawing.Size(438, 146)
        Me.MyPanelTable1.TabIndex = 13
        '
        'Дебитор
        '
        Me.MyPanelTable1.SetColumnSpan(Me.Дебитор, 2)
        Me.Дебитор.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Дебитор.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Дебитор.ForeColor = System.Drawing.Color.Black
        Me.Дебитор.Location = New System.Drawing.Point(3, 74)
        Me.Дебитор.Multiline = True
        Me.Дебитор.My_Caption = ""
        Me.Дебитор.My_CaptionLabel = Nothing
        Me.Дебитор.My_ConnectionID = 0
        Me.Дебитор.My_Fields = Nothing
        Me.Дебитор.My_Format = Nothing
        Me.Дебитор.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.Дебитор.My_IsMultiselect = False
        Me.Дебитор.My_Name = "Дебитор"
        Me.Дебитор.My_RegularExpression = ""
        Me.Дебитор.My_SQL = ""
        Me.Дебитор.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Дебитор.My_WaterMarkText = ""
        Me.Дебитор.Name = "Дебитор"
        Me.Дебитор.Size = New System.Drawing.Size(432, 69)
        Me.Дебитор.TabIndex = 7
        '
        'СчетДебет
        '
        Me.MyPanelTable1.SetColumnSpan(Me.СчетДебет, 2)
        Me.СчетДебет.Dock = System.Windows.Forms.DockStyle.Fill
        Me.СчетДебет.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СчетДебет.FormattingEnabled = True
        Me.СчетДебет.Location = New System.Drawing.Point(3, 3)
        Me.СчетДебет.My_Caption = ""
        Me.СчетДебет.My_CaptionLabel = Nothing
        Me.СчетДебет.My_ConnectionID = -1
        Me.СчетДебет.My_DataSource = "Combobox_ALL_Счет"
        Me.СчетДебет.My_Fields = Nothing
        Me.СчетДебет.My_Filter = ""
        Me.СчетДебет.My_IsAddBlankRow = False
        Me.СчетДебет.My_IsAutoComplateMode = True
        Me.СчетДебет.My_Name = "СчетДебет"
        Me.СчетДебет.My_SQL = ""
        Me.СчетДебет.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.Combobox_ПРОВОДКИ
        Me.СчетДебет.Name = "СчетДебет"
        Me.СчетДебет.Size = New System.Drawing.Size(432, 26)
        Me.СчетДебет.TabIndex = 13
        '
        'ListBoxДебет
        '
        Me.ListBoxДебет.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxДебет.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ListBoxДебет.FormattingEnabled = True
        Me.ListBoxДебет.Location = New System.Drawing.Point(3, 35)
        Me.ListBoxДебет.My_Caption = ""
        Me.ListBoxДебет.My_CaptionLabel = Nothing
        Me.ListBoxДебет.My_ConnectionID = -1
        Me.ListBoxДебет.My_DataSource = "Combobox_ALL_Счет"
        Me.ListBoxДебет.My_Fields = Nothing
        Me.ListBoxДебет.My_Filter = ""
        Me.ListBoxДебет.My_IsAddBlankRow = False
        Me.ListBoxДебет.My_IsAutoComplateMode = True
        Me.ListBoxДебет.My_Name = "ListBoxДебет"
        Me.ListBoxДебет.My_SQL = ""
        Me.ListBoxДебет.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.Combobox_ПРОВОДКИ
        Me.ListBoxДебет.Name = "ListBoxДебет"
        Me.ListBoxДебет.Size = New System.Drawing.Size(369, 25)
        Me.ListBoxДебет.TabIndex = 13
        Me.ListBoxДебет.Text = "Примеры"
        '
        'Описание
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Описание, 2)
        Me.Описание.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Описание.ForeColor = System.Drawing.Color.Black
        Me.Описание.Location = New System.Drawing.Point(3, 183)
        Me.Описание.Multiline = True
        Me.Описание.My_Caption = ""
        Me.Описание.My_ConnectionID = 0
        Me.Описание.My_Fields = Nothing
        Me.Описание.My_Format = Nothing
        Me.Описание.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.Описание.My_IsMultiselect = False
        Me.Описание.My_Name = "Описание"
        Me.Описание.My_RegularExpression = ""
        Me.Описание.My_SQL = ""
        Me.Описание.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Описание.My_WaterMarkText = ""
        Me.Описание.Name = "Описание"
        Me.Описание.Size = New System.Drawing.Size(902, 105)
        Me.Описание.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.MyPanelTable2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(458, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(446, 172)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "КРЕДИТОР (плательщик)"
        '
        'MyPanelTable2
        '
        Me.MyPanelTable2.ColumnCount = 2
        Me.MyPanelTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MyPanelTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable2.Controls.Add(Me.Кредитор, 0, 2)
        Me.MyPanelTable2.Controls.Add(Me.СчетКредит, 0, 0)
        Me.MyPanelTable2.Controls.Add(Me.ListBoxКредит, 0, 1)
        Me.MyPanelTable2.Controls.Add(Me.ButНайтиКредит0, 1, 1)
        Me.MyPanelTable2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanelTable2.Location = New System.Drawing.Point(4, 22)
        Me.MyPanelTable2.My_AutoFormat = False
        Me.MyPanelTable2.My_Command = galdelix.Controls.MyPanelTable.ObjectCommand.None
        Me.MyPanelTable2.My_GroupID = Nothing
        Me.MyPanelTable2.Name = "MyPanelTable2"
        Me.MyPanelTable2.RowCount = 3
        Me.MyPanelTable2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MyPanelTable2.Size = New System.Drawing.Size(438, 146)
        Me.MyPanelTable2.TabIndex = 13
        '
        'Кредитор
        '
        Me.MyPanelTable2.SetColumnSpan(Me.Кредитор, 2)
        Me.Кредитор.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Кредитор.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Кредитор.ForeColor = System.Drawing.Color.Black
        Me.Кредитор.Location = New System.Drawing.Point(3, 74)
        Me.Кредитор.Multiline = True
        Me.Кредитор.My_Caption = ""
        Me.Кредитор.My_CaptionLabel = Nothing
        Me.Кредитор.My_ConnectionID = 0
        Me.Кредитор.My_Fields = Nothing
        Me.Кредитор.My_Format = Nothing
        Me.Кредитор.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.Кредитор.My_IsMultiselect = False
        Me.Кредитор.My_Name = "Кредитор"
        Me.Кредитор.My_RegularExpression = ""
        Me.Кредитор.My_SQL = ""
        Me.Кредитор.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Кредитор.My_WaterMarkText = ""
        Me.Кредитор.Name = "Кредитор"
        Me.Кредитор.Size = New System.Drawing.Size(432, 69)
        Me.Кредитор.TabIndex = 7
        '
        'СчетКредит
        '
        Me.MyPanelTable2.SetColumnSpan(Me.СчетКредит, 2)
        Me.СчетКредит.Dock = System.Windows.Forms.DockStyle.Fill
        Me.СчетКредит.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.СчетКредит.FormattingEnabled = True
        Me.СчетКредит.Location = New System.Drawing.Point(3, 3)
        Me.СчетКредит.My_Caption = ""
        Me.СчетКредит.My_CaptionLabel = Nothing
        Me.СчетКредит.My_ConnectionID = -1
        Me.СчетКредит.My_DataSource = "Combobox_ALL_Счет"
        Me.СчетКредит.My_Fields = Nothing
        Me.СчетКредит.My_Filter = ""
        Me.СчетКредит.My_IsAddBlankRow = False
        Me.СчетКредит.My_IsAutoComplateMode = True
        Me.СчетКредит.My_Name = "СчетКредит"
        Me.СчетКредит.My_SQL = ""
        Me.СчетКредит.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.Combobox_ПРОВОДКИ
        Me.СчетКредит.Name = "СчетКредит"
        Me.СчетКредит.Size = New System.Drawing.Size(432, 26)
        Me.СчетКредит.TabIndex = 13
        '
        'ListBoxКредит
        '
        Me.ListBoxКредит.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxКредит.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ListBoxКредит.FormattingEnabled = True
        Me.ListBoxКредит.Location = New System.Drawing.Point(3, 35)
        Me.ListBoxКредит.My_Caption = ""
        Me.ListBoxКредит.My_CaptionLabel = Nothing
        Me.ListBoxКредит.My_ConnectionID = -1
        Me.ListBoxКредит.My_DataSource = "Combobox_ALL_Счет"
        Me.ListBoxКредит.My_Fields = Nothing
        Me.ListBoxКредит.My_Filter = ""
        Me.ListBoxКредит.My_IsAddBlankRow = False
        Me.ListBoxКредит.My_IsAutoComplateMode = True
        Me.ListBoxКредит.My_Name = "ListBoxДебет"
        Me.ListBoxКредит.My_SQL = ""
        Me.ListBoxКредит.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.Combobox_ПРОВОДКИ
        Me.ListBoxКредит.Name = "ListBoxКредит"
        Me.ListBoxКредит.Size = New System.Drawing.Size(363, 25)
        Me.ListBoxКредит.TabIndex = 13
        Me.ListBoxКредит.Text = "Примеры"
        '
        'ButНайтиКредит0
        '
        Me.ButНайтиКредит0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButНайтиКредит0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButНайтиКредит0.Location = New System.Drawing.Point(372, 35)
        Me.ButНайтиКредит0.Name = "ButНайтиКредит0"
        Me.ButНайтиКредит0.Size = New System.Drawing.Size(63, 33)
        Me.ButНайтиКредит0.TabIndex = 27
        Me.ButНайтиКредит0.Text = "Найти"
        Me.ButНайтиКредит0.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label10.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.Label10, 2)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(3, 291)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(5)
        Me.Label10.Size = New System.Drawing.Size(900, 78)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'ButSaveШаблон
        '
        Me.ButSaveШаблон.Location = New System.Drawing.Point(457, 372)
        Me.ButSaveШаблон.Name = "ButSaveШаблон"
        Me.ButSaveШаблон.Size = New System.Drawing.Size(261, 36)
        Me.ButSaveШаблон.TabIndex = 19
        Me.ButSaveШаблон.Text = "Сохранить ключевые слова"
        Me.ButSaveШаблон.UseVisualStyleBackColor = True
        '
        'Дополнение
        '
        Me.Дополнение.Controls.Add(Me.GroupBox2)
        Me.Дополнение.Location = New System.Drawing.Point(4, 26)
        Me.Дополнение.Name = "Дополнение"
        Me.Дополнение.Padding = New System.Windows.Forms.Padding(3)
        Me.Дополнение.Size = New System.Drawing.Size(908, 450)
        Me.Дополнение.TabIndex = 5
        Me.Дополнение.Text = "Дополнение"
        Me.Дополнение.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSize = True
        Me.GroupBox2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(5)
        Me.GroupBox2.Size = New System.Drawing.Size(902, 100)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Информация об импорте"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.AutoSize = True
        Me.FlowLayoutPanel2.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel2.Controls.Add(Me.ИмпортДатаОбновления)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label4)
        Me.FlowLayoutPanel2.Controls.Add(Me.ИмпортКомпьютер)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label5)
        Me.FlowLayoutPanel2.Controls.Add(Me.ИмпортПользователь)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label9)
        Me.FlowLayoutPanel2.Controls.Add(Me.ИмпортID)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label11)
        Me.FlowLayoutPanel2.Controls.Add(Me.ДебиторID)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label12)
        Me.FlowLayoutPanel2.Controls.Add(Me.КредиторID)
        Me.FlowLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(5, 23)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(892, 72)
        Me.FlowLayoutPanel2.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 17)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Дата обновления: "
        '
        'ИмпортДатаОбновления
        '
        Me.ИмпортДатаОбновления.Location = New System.Drawing.Point(147, 8)
        Me.ИмпортДатаОбновления.Name = "ИмпортДатаОбновления"
        Me.ИмпортДатаОбновления.Size = New System.Drawing.Size(215, 25)
        Me.ИмпортДатаОбновления.TabIndex = 2
        Me.ИмпортДатаОбновления.Value = New Date(2015, 2, 25, 12, 32, 1, 745)
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(368, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 17)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Компьютер:"
        '
        'ИмпортКомпьютер
        '
        Me.ИмпортКомпьютер.Location = New System.Drawing.Point(463, 8)
        Me.ИмпортКомпьютер.Name = "ИмпортКомпьютер"
        Me.ИмпортКомпьютер.Size = New System.Drawing.Size(126, 25)
        Me.ИмпортКомпьютер.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(595, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Пользователь:"
        '
        'ИмпортПользователь
        '
        Me.FlowLayoutPanel2.SetFlowBreak(Me.ИмпортПользователь, True)
        Me.ИмпортПользователь.Location = New System.Drawing.Point(709, 8)
        Me.ИмпортПользователь.Name = "ИмпортПользователь"
        Me.ИмпортПользователь.Size = New System.Drawing.Size(124, 25)
        Me.ИмпортПользователь.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(7, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 17)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "ID импорта:"
        '
        'ИмпортID
        '
        Me.ИмпортID.Location = New System.Drawing.Point(100, 39)
        Me.ИмпортID.Name = "ИмпортID"
        Me.ИмпортID.Size = New System.Drawing.Size(86, 25)
        Me.ИмпортID.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(192, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 17)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Дебитор ID:"
        '
        'ДебиторID
        '
        Me.ДебиторID.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.ДебиторID.ForeColor = System.Drawing.Color.Black
        Me.ДебиторID.Location = New System.Drawing.Point(286, 39)
        Me.ДебиторID.My_Caption = ""
        Me.ДебиторID.My_CaptionLabel = Nothing
        Me.ДебиторID.My_ConnectionID = -1
        Me.ДебиторID.My_Fields = Nothing
        Me.ДебиторID.My_Format = Nothing
        Me.ДебиторID.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.ДебиторID.My_IsMultiselect = False
        Me.ДебиторID.My_Name = "ДебиторID"
        Me.ДебиторID.My_RegularExpression = ""
        Me.ДебиторID.My_SQL = ""
        Me.ДебиторID.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.ДебиторID.My_WaterMarkText = ""
        Me.ДебиторID.Name = "ДебиторID"
        Me.ДебиторID.Size = New System.Drawing.Size(81, 22)
        Me.ДебиторID.TabIndex = 10
        Me.ДебиторID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(373, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 17)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Кредитор ID:"
        '
        'КредиторID
        '
        Me.КредиторID.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.КредиторID.ForeColor = System.Drawing.Color.Black
        Me.КредиторID.Location = New System.Drawing.Point(474, 39)
        Me.КредиторID.My_Caption = ""
        Me.КредиторID.My_CaptionLabel = Nothing
        Me.КредиторID.My_ConnectionID = -1
        Me.КредиторID.My_Fields = Nothing
        Me.КредиторID.My_Format = Nothing
        Me.КредиторID.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.КредиторID.My_IsMultiselect = False
        Me.КредиторID.My_Name = "КредиторID"
        Me.КредиторID.My_RegularExpression = ""
        Me.КредиторID.My_SQL = ""
        Me.КредиторID.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.КредиторID.My_WaterMarkText = ""
        Me.КредиторID.Name = "КредиторID"
        Me.КредиторID.Size = New System.Drawing.Size(82, 22)
        Me.КредиторID.TabIndex = 10
        Me.КредиторID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Изменение
        '
        Me.Изменение.Controls.Add(Me.MyDataGridView1)
        Me.Изменение.Controls.Add(Me.GroupBox3)
        Me.Изменение.Location = New System.Drawing.Point(4, 26)
        Me.Изменение.Name = "Изменение"
        Me.Изменение.Padding = New System.Windows.Forms.Padding(3)
        Me.Изменение.Size = New System.Drawing.Size(908, 450)
        Me.Изменение.TabIndex = 6
        Me.Изменение.Text = "Изменение"
        Me.Изменение.UseVisualStyleBackColor = True
        '
        'MyDataGridView1
        '
        Me.MyDataGridView1.Binding_Source = Nothing
        Me.MyDataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MyDataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyDataGridView1.GroupColumns = Nothing
        Me.MyDataGridView1.Location = New System.Drawing.Point(3, 103)
        Me.MyDataGridView1.MyBindingNavigator = Nothing
        Me.MyDataGridView1.Name = "MyDataGridView1"
        Me.MyDataGridView1.RowTemplate.Height = 24
        Me.MyDataGridView1.Size = New System.Drawing.Size(902, 344)
        Me.MyDataGridView1.TabIndex = 8
        '
        'GroupBox3
        '
        Me.GroupBox3.AutoSize = True
        Me.GroupBox3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(5)
        Me.GroupBox3.Size = New System.Drawing.Size(902, 100)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Информация об импорте"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.Label13)
        Me.FlowLayoutPanel1.Controls.Add(Me.MyComboBox1)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(5, 23)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(892, 72)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.SetFlowBreak(Me.Label13, True)
        Me.Label13.Location = New System.Drawing.Point(7, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(5)
        Me.Label13.Size = New System.Drawing.Size(857, 44)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "В этом разделе Вы сможете изменить сразу много проводок у которых Дебет или Кредит" & _
            " равны 0. для этого выберите из списка пример, а потом флажками отметьте те пров" & _
            "одки, которые надо изменить. "
        '
        'MyComboBox1
        '
        Me.MyComboBox1.FormattingEnabled = True
        Me.MyComboBox1.Location = New System.Drawing.Point(7, 52)
        Me.MyComboBox1.My_Caption = ""
        Me.MyComboBox1.My_CaptionLabel = Nothing
        Me.MyComboBox1.My_ConnectionID = -1
        Me.MyComboBox1.My_DataSource = "Combobox_ALL_*"
        Me.MyComboBox1.My_Fields = Nothing
        Me.MyComboBox1.My_Filter = ""
        Me.MyComboBox1.My_IsAddBlankRow = False
        Me.MyComboBox1.My_IsAutoComplateMode = True
        Me.MyComboBox1.My_Name = "MyComboBox1"
        Me.MyComboBox1.My_SQL = ""
        Me.MyComboBox1.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.Combobox_REPORT
        Me.MyComboBox1.Name = "MyComboBox1"
        Me.MyComboBox1.Size = New System.Drawing.Size(432, 25)
        Me.MyComboBox1.TabIndex = 1
        '
        'PageNavigator1
        '
        Me.PageNavigator1.AutoSize = True
        Me.PageNavigator1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PageNavigator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.PageNavigator1.DataGridView1 = Nothing
        Me.PageNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageNavigator1.Location = New System.Drawing.Point(4, 624)
        Me.PageNavigator1.Margin = New System.Windows.Forms.Padding(4)
        Me.PageNavigator1.Name = "PageNavigator1"
        Me.PageNavigator1.PageDataGrid1 = Nothing
        Me.PageNavigator1.Pager_Exists = True
        Me.PageNavigator1.Size = New System.Drawing.Size(914, 27)
        Me.PageNavigator1.TabIndex = 4
        '
        'formАнализПроводки
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(922, 655)
        Me.Controls.Add(Me.Sections)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "formАнализПроводки"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Карточка операции"
        Me.Sections.ResumeLayout(False)
        Me.Sections.PerformLayout()
        Me.Section1.ResumeLayout(False)
        Me.Section1.PerformLayout()
        Me.Группа1562.ResumeLayout(False)
        Me.Группа1562.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Section0.ResumeLayout(False)
        Me.groupTabs.ResumeLayout(False)
        Me.Данные.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Группа1564.ResumeLayout(False)
        Me.MyPanelTable1.ResumeLayout(False)
        Me.MyPanelTable1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.MyPanelTable2.ResumeLayout(False)
        Me.MyPanelTable2.PerformLayout()
        Me.Дополнение.ResumeLayout(False)
        Me.Дополнение.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.Изменение.ResumeLayout(False)
        Me.Изменение.PerformLayout()
        CType(Me.MyDataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Section1 As System.Windows.Forms.Panel
    Friend WithEvents Sections As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Section0 As System.Windows.Forms.Panel
    Friend WithEvents groupTabs As System.Windows.Forms.TabControl
    Friend WithEvents Данные As System.Windows.Forms.TabPage
    Friend WithEvents Надпись1555 As System.Windows.Forms.Label
    Friend WithEvents Группа1564 As System.Windows.Forms.GroupBox
    Friend WithEvents Группа1562 As System.Windows.Forms.GroupBox
    Friend WithEvents PageNavigator1 As galdelix.Controls.PageNavigator
    Friend WithEvents Nдок As galdelix.Controls.MyTextbox
    Friend WithEvents Описание As galdelix.Controls.MyTextbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MyPanelTable1 As galdelix.Controls.MyPanelTable
    Friend WithEvents MyPanelTable2 As galdelix.Controls.MyPanelTable
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents idПроводка As galdelix.Controls.MyTextbox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents idГруппа As galdelix.Controls.MyComboBox
    Friend WithEvents Дебитор As galdelix.Controls.MyTextbox
    Friend WithEvents Кредитор As galdelix.Controls.MyTextbox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Шаблон As galdelix.Controls.MyTextbox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ButSaveШаблон As System.Windows.Forms.Button
    Friend WithEvents СчетДебет As galdelix.Controls.MyComboBox
    Friend WithEvents СчетКредит As galdelix.Controls.MyComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Дополнение As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ИмпортДатаОбновления As galdelix.Controls.MyDateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ИмпортКомпьютер As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ИмпортПользователь As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ИмпортID As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ДебиторID As galdelix.Controls.MyTextbox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents КредиторID As galdelix.Controls.MyTextbox
    Friend WithEvents ButНайтиДебет0 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButНайтиКредит0 As System.Windows.Forms.Button
    Friend WithEvents ListBoxДебет As galdelix.Controls.MyComboBox
    Friend WithEvents ListBoxКредит As galdelix.Controls.MyComboBox
    Friend WithEvents LabelMsg As System.Windows.Forms.Label
    Friend WithEvents Сумма As galdelix.Controls.MyTextbox
    Friend WithEvents idСтатусДокумента As galdelix.Controls.MyComboBox
    Friend WithEvents Дата As galdelix.Controls.MyDateTimePicker
    Friend WithEvents Вкл As System.Windows.Forms.CheckBox
    Friend WithEvents Изменение As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents MyComboBox1 As galdelix.Controls.MyComboBox
    Friend WithEvents MyDataGridView1 As galdelix.MyDataGridView
End Class
