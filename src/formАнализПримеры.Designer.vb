<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formАнализПримеры
    Inherits Controls.FormDefault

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formАнализПримеры))
        Me.Section1 = New System.Windows.Forms.Panel()
        Me.Группа1562 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.idПример = New galdelix.Controls.MyTextbox()
        Me.Вкл = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.idГруппа = New galdelix.Controls.MyComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Section0 = New System.Windows.Forms.Panel()
        Me.groupTabs = New System.Windows.Forms.TabControl()
        Me.Данные = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Группа1564 = New System.Windows.Forms.GroupBox()
        Me.MyPanelTable1 = New galdelix.Controls.MyPanelTable()
        Me.Счет = New galdelix.Controls.MyTextbox()
        Me.СчетДебет = New galdelix.Controls.MyTextbox()
        Me.СчетКредит = New galdelix.Controls.MyTextbox()
        Me.Описание = New galdelix.Controls.MyTextbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.КлючевыеФразы = New galdelix.Controls.MyTextbox()
        Me.ГруппаПроводок = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PageDataGrid_ГруппаПроводок = New galdelix.Controls.PageDataGrid()
        Me.Sections = New System.Windows.Forms.TableLayoutPanel()
        Me.PageNavigator1 = New galdelix.Controls.PageNavigator()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Section1.SuspendLayout()
        Me.Группа1562.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.Section0.SuspendLayout()
        Me.groupTabs.SuspendLayout()
        Me.Данные.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Группа1564.SuspendLayout()
        Me.MyPanelTable1.SuspendLayout()
        Me.ГруппаПроводок.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Sections.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Section1.Size = New System.Drawing.Size(897, 130)
        Me.Section1.TabIndex = 0
        '
        'Группа1562
        '
        Me.Группа1562.AutoSize = True
        Me.Группа1562.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Группа1562.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Группа1562.Controls.Add(Me.FlowLayoutPanel1)
        Me.Группа1562.Dock = System.Windows.Forms.DockStyle.Top
        Me.Группа1562.Location = New System.Drawing.Point(0, 0)
        Me.Группа1562.Margin = New System.Windows.Forms.Padding(4)
        Me.Группа1562.Name = "Группа1562"
        Me.Группа1562.Padding = New System.Windows.Forms.Padding(0)
        Me.Группа1562.Size = New System.Drawing.Size(897, 130)
        Me.Группа1562.TabIndex = 11
        Me.Группа1562.TabStop = False
        Me.Группа1562.Text = "Общая информация"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.idПример)
        Me.FlowLayoutPanel1.Controls.Add(Me.Вкл)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel1.Controls.Add(Me.idГруппа)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label5)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 18)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(897, 112)
        Me.FlowLayoutPanel1.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Код (ID):"
        '
        'idПример
        '
        Me.idПример.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.idПример.Enabled = False
        Me.idПример.ForeColor = System.Drawing.Color.Black
        Me.idПример.Location = New System.Drawing.Point(79, 8)
        Me.idПример.My_Caption = ""
        Me.idПример.My_ConnectionID = 0
        Me.idПример.My_Fields = Nothing
        Me.idПример.My_Format = Nothing
        Me.idПример.My_FormatType = galdelix.Controls.MyTextbox.FormatType.None
        Me.idПример.My_IsMultiselect = False
        Me.idПример.My_Name = "idПример"
        Me.idПример.My_RegularExpression = ""
        Me.idПример.My_SQL = ""
        Me.idПример.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.idПример.My_WaterMarkText = ""
        Me.idПример.Name = "idПример"
        Me.idПример.Size = New System.Drawing.Size(93, 25)
        Me.idПример.TabIndex = 2
        '
        'Вкл
        '
        Me.Вкл.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Вкл.AutoSize = True
        Me.Вкл.Location = New System.Drawing.Point(179, 10)
        Me.Вкл.Margin = New System.Windows.Forms.Padding(4)
        Me.Вкл.Name = "Вкл"
        Me.Вкл.Size = New System.Drawing.Size(171, 21)
        Me.Вкл.TabIndex = 8
        Me.Вкл.Text = "Включить в расчеты"
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(357, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(126, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Группа проводок:"
        '
        'idГруппа
        '
        Me.idГруппа.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.SetFlowBreak(Me.idГруппа, True)
        Me.idГруппа.FormattingEnabled = True
        Me.idГруппа.Location = New System.Drawing.Point(489, 8)
        Me.idГруппа.My_Caption = ""
        Me.idГруппа.My_ConnectionID = -1
        Me.idГруппа.My_DataSource = "АНАЛИЗ_проводки_группы_qry"
        Me.idГруппа.My_Fields = Nothing
        Me.idГруппа.My_Filter = ""
        Me.idГруппа.My_IsAddBlankRow = False
        Me.idГруппа.My_IsAutoComplateMode = True
        Me.idГруппа.My_Name = "idГруппа"
        Me.idГруппа.My_SQL = ""
        Me.idГруппа.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.DB
        Me.idГруппа.Name = "idГруппа"
        Me.idГруппа.Size = New System.Drawing.Size(348, 25)
        Me.idГруппа.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(7, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(5)
        Me.Label5.Size = New System.Drawing.Size(868, 71)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = resources.GetString("Label5.Text")
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Section0
        '
        Me.Section0.AutoScroll = True
        Me.Section0.AutoSize = True
        Me.Section0.Controls.Add(Me.groupTabs)
        Me.Section0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Section0.Location = New System.Drawing.Point(3, 136)
        Me.Section0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Section0.Name = "Section0"
        Me.Section0.Size = New System.Drawing.Size(897, 444)
        Me.Section0.TabIndex = 3
        '
        'groupTabs
        '
        Me.groupTabs.Controls.Add(Me.Данные)
        Me.groupTabs.Controls.Add(Me.ГруппаПроводок)
        Me.groupTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupTabs.ForeColor = System.Drawing.Color.Black
        Me.groupTabs.Location = New System.Drawing.Point(0, 0)
        Me.groupTabs.Margin = New System.Windows.Forms.Padding(4)
        Me.groupTabs.Name = "groupTabs"
        Me.groupTabs.SelectedIndex = 0
        Me.groupTabs.Size = New System.Drawing.Size(897, 444)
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
        Me.Данные.Size = New System.Drawing.Size(889, 414)
        Me.Данные.TabIndex = 1
        Me.Данные.Text = "Данные"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Группа1564, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.КлючевыеФразы, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(889, 414)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'Группа1564
        '
        Me.Группа1564.BackColor = System.Drawing.Color.LightGray
        Me.Группа1564.Controls.Add(Me.MyPanelTable1)
        Me.Группа1564.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Группа1564.ForeColor = System.Drawing.Color.Black
        Me.Группа1564.Location = New System.Drawing.Point(4, 4)
        Me.Группа1564.Margin = New System.Windows.Forms.Padding(4)
        Me.Группа1564.Name = "Группа1564"
        Me.Группа1564.Padding = New System.Windows.Forms.Padding(4)
        Me.Группа1564.Size = New System.Drawing.Size(881, 94)
        Me.Группа1564.TabIndex = 0
        Me.Группа1564.TabStop = False
        Me.Группа1564.Text = "Описание проводки"
        '
        'MyPanelTable1
        '
        Me.MyPanelTable1.ColumnCount = 6
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.Controls.Add(Me.Счет, 1, 0)
        Me.MyPanelTable1.Controls.Add(Me.СчетДебет, 3, 0)
        Me.MyPanelTable1.Controls.Add(Me.СчетКредит, 3, 1)
        Me.MyPanelTable1.Controls.Add(Me.Описание, 5, 0)
        Me.MyPanelTable1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanelTable1.Location = New System.Drawing.Point(4, 22)
        Me.MyPanelTable1.My_AutoFormat = False
        Me.MyPanelTable1.My_Command = galdelix.Controls.MyPanelTable.ObjectCommand.None
        Me.MyPanelTable1.My_GroupID = Nothing
        Me.MyPanelTable1.Name = "MyPanelTable1"
        Me.MyPanelTable1.RowCount = 2
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.MyPanelTable1.Size = New System.Drawing.Size(873, 68)
        Me.MyPanelTable1.TabIndex = 13
        '
        'Счет
        '
        Me.Счет.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Счет.ForeColor = System.Drawing.Color.Black
        Me.Счет.Location = New System.Drawing.Point(124, 3)
        Me.Счет.My_Caption = "Основной счет:"
        Me.Счет.My_ConnectionID = 0
        Me.Счет.My_Fields = Nothing
        Me.Счет.My_Format = Nothing
        Me.Счет.My_FormatType = galdelix.Controls.MyTextbox.FormatType.None
        Me.Счет.My_IsMultiselect = False
        Me.Счет.My_Name = "Счет"
        Me.Счет.My_RegularExpression = ""
        Me.Счет.My_SQL = ""
        Me.Счет.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Счет.My_WaterMarkText = ""
        Me.Счет.Name = "Счет"
        Me.Счет.Size = New System.Drawing.Size(65, 25)
        Me.Счет.TabIndex = 2
        Me.Счет.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'СчетДебет
        '
        Me.СчетДебет.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.СчетДебет.ForeColor = System.Drawing.Color.Black
        Me.СчетДебет.Location = New System.Drawing.Point(325, 3)
        Me.СчетДебет.My_Caption = "Счет по дебету:"
        Me.СчетДебет.My_ConnectionID = -1
        Me.СчетДебет.My_Fields = Nothing
        Me.СчетДебет.My_Format = Nothing
        Me.СчетДебет.My_FormatType = galdelix.Controls.MyTextbox.FormatType.None
        Me.СчетДебет.My_IsMultiselect = False
        Me.СчетДебет.My_Name = "СчетДебет"
        Me.СчетДебет.My_RegularExpression = ""
        Me.СчетДебет.My_SQL = ""
        Me.СчетДебет.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.СчетДебет.My_WaterMarkText = ""
        Me.СчетДебет.Name = "СчетДебет"
        Me.СчетДебет.Size = New System.Drawing.Size(104, 25)
        Me.СчетДебет.TabIndex = 10
        Me.СчетДебет.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'СчетКредит
        '
        Me.СчетКредит.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.СчетКредит.ForeColor = System.Drawing.Color.Black
        Me.СчетКредит.Location = New System.Drawing.Point(325, 37)
        Me.СчетКредит.My_Caption = "Счет по кредиту:"
        Me.СчетКредит.My_ConnectionID = -1
        Me.СчетКредит.My_Fields = Nothing
        Me.СчетКредит.My_Format = Nothing
        Me.СчетКредит.My_FormatType = galdelix.Controls.MyTextbox.FormatType.None
        Me.СчетКредит.My_IsMultiselect = False
        Me.СчетКредит.My_Name = "СчетКредит"
        Me.СчетКредит.My_RegularExpression = ""
        Me.СчетКредит.My_SQL = ""
        Me.СчетКредит.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.СчетКредит.My_WaterMarkText = ""
        Me.СчетКредит.Name = "СчетКредит"
        Me.СчетКредит.Size = New System.Drawing.Size(104, 25)
        Me.СчетКредит.TabIndex = 10
        Me.СчетКредит.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Описание
        '
        Me.Описание.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Описание.ForeColor = System.Drawing.Color.Black
        Me.Описание.Location = New System.Drawing.Point(441, 3)
        Me.Описание.Multiline = True
        Me.Описание.My_Caption = ""
        Me.Описание.My_ConnectionID = 0
        Me.Описание.My_Fields = Nothing
        Me.Описание.My_Format = Nothing
        Me.Описание.My_FormatType = galdelix.Controls.MyTextbox.FormatType.None
        Me.Описание.My_IsMultiselect = False
        Me.Описание.My_Name = "Описание"
        Me.Описание.My_RegularExpression = ""
        Me.Описание.My_SQL = ""
        Me.Описание.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Описание.My_WaterMarkText = ""
        Me.Описание.Name = "Описание"
        Me.MyPanelTable1.SetRowSpan(Me.Описание, 2)
        Me.Описание.Size = New System.Drawing.Size(429, 62)
        Me.Описание.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(8, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(5)
        Me.Label2.Size = New System.Drawing.Size(873, 78)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'КлючевыеФразы
        '
        Me.КлючевыеФразы.Dock = System.Windows.Forms.DockStyle.Fill
        Me.КлючевыеФразы.ForeColor = System.Drawing.Color.Black
        Me.КлючевыеФразы.Location = New System.Drawing.Point(3, 183)
        Me.КлючевыеФразы.Multiline = True
        Me.КлючевыеФразы.My_Caption = ""
        Me.КлючевыеФразы.My_ConnectionID = -1
        Me.КлючевыеФразы.My_Fields = Nothing
        Me.КлючевыеФразы.My_Format = Nothing
        Me.КлючевыеФразы.My_FormatType = galdelix.Controls.MyTextbox.FormatType.None
        Me.КлючевыеФразы.My_IsMultiselect = False
        Me.КлючевыеФразы.My_Name = "КлючевыеФразы"
        Me.КлючевыеФразы.My_RegularExpression = ""
        Me.КлючевыеФразы.My_SQL = ""
        Me.КлючевыеФразы.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.КлючевыеФразы.My_WaterMarkText = ""
        Me.КлючевыеФразы.Name = "КлючевыеФразы"
        Me.КлючевыеФразы.Size = New System.Drawing.Size(883, 211)
        Me.КлючевыеФразы.TabIndex = 2
        '
        'ГруппаПроводок
        '
        Me.ГруппаПроводок.Controls.Add(Me.TableLayoutPanel2)
        Me.ГруппаПроводок.Location = New System.Drawing.Point(4, 26)
        Me.ГруппаПроводок.Name = "ГруппаПроводок"
        Me.ГруппаПроводок.Padding = New System.Windows.Forms.Padding(3)
        Me.ГруппаПроводок.Size = New System.Drawing.Size(889, 419)
        Me.ГруппаПроводок.TabIndex = 2
        Me.ГруппаПроводок.Text = "Группа проводок"
        Me.ГруппаПроводок.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.PageDataGrid_ГруппаПроводок, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(883, 413)
        Me.TableLayoutPanel2.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(7, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(5)
        Me.Label4.Size = New System.Drawing.Size(869, 61)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'PageDataGrid_ГруппаПроводок
        '
        Me.PageDataGrid_ГруппаПроводок.AutoSize = True
        Me.PageDataGrid_ГруппаПроводок.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PageDataGrid_ГруппаПроводок.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageDataGrid_ГруппаПроводок.Location = New System.Drawing.Point(4, 65)
        Me.PageDataGrid_ГруппаПроводок.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PageDataGrid_ГруппаПроводок.MinimumSize = New System.Drawing.Size(0, 106)
        Me.PageDataGrid_ГруппаПроводок.Name = "PageDataGrid_ГруппаПроводок"
        Me.PageDataGrid_ГруппаПроводок.Size = New System.Drawing.Size(875, 344)
        Me.PageDataGrid_ГруппаПроводок.TabIndex = 2
        '
        'Sections
        '
        Me.Sections.AutoSize = True
        Me.Sections.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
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
        Me.Sections.Size = New System.Drawing.Size(903, 617)
        Me.Sections.TabIndex = 1
        '
        'PageNavigator1
        '
        Me.PageNavigator1.AutoSize = True
        Me.PageNavigator1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PageNavigator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.PageNavigator1.DataGridView1 = Nothing
        Me.PageNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageNavigator1.Location = New System.Drawing.Point(4, 586)
        Me.PageNavigator1.Margin = New System.Windows.Forms.Padding(4)
        Me.PageNavigator1.Name = "PageNavigator1"
        Me.PageNavigator1.PageDataGrid1 = Nothing
        Me.PageNavigator1.Pager_Exists = True
        Me.PageNavigator1.Size = New System.Drawing.Size(895, 27)
        Me.PageNavigator1.TabIndex = 4
        '
        'formАнализПримеры
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 617)
        Me.Controls.Add(Me.Sections)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "formАнализПримеры"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Карточка примеров"
        Me.Section1.ResumeLayout(False)
        Me.Section1.PerformLayout()
        Me.Группа1562.ResumeLayout(False)
        Me.Группа1562.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.Section0.ResumeLayout(False)
        Me.groupTabs.ResumeLayout(False)
        Me.Данные.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Группа1564.ResumeLayout(False)
        Me.MyPanelTable1.ResumeLayout(False)
        Me.MyPanelTable1.PerformLayout()
        Me.ГруппаПроводок.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Sections.ResumeLayout(False)
        Me.Sections.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Section1 As System.Windows.Forms.Panel
    Friend WithEvents Sections As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Section0 As System.Windows.Forms.Panel
    Friend WithEvents groupTabs As System.Windows.Forms.TabControl
    Friend WithEvents Данные As System.Windows.Forms.TabPage
    Friend WithEvents Вкл As System.Windows.Forms.CheckBox
    Friend WithEvents Группа1564 As System.Windows.Forms.GroupBox
    Friend WithEvents Группа1562 As System.Windows.Forms.GroupBox
    Friend WithEvents PageNavigator1 As Controls.PageNavigator
    Friend WithEvents Описание As Controls.MyTextbox
    Friend WithEvents Счет As Controls.MyTextbox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MyPanelTable1 As Controls.MyPanelTable
    Friend WithEvents idПример As Controls.MyTextbox
    Friend WithEvents СчетДебет As Controls.MyTextbox
    Friend WithEvents СчетКредит As Controls.MyTextbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents КлючевыеФразы As Controls.MyTextbox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents idГруппа As Controls.MyComboBox
    Friend WithEvents ГруппаПроводок As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PageDataGrid_ГруппаПроводок As Controls.PageDataGrid
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
