<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formАнализШаблон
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

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Form
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Section1 = New System.Windows.Forms.Panel()
        Me.Группа1562 = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.MyPanelTable2 = New galdelix.Controls.MyPanelTable()
        Me.Раздел = New galdelix.Controls.MyTextbox()
        Me.RecordID = New galdelix.Controls.MyTextbox()
        Me.Документ = New galdelix.Controls.MyComboBox()
        Me.Section0 = New System.Windows.Forms.Panel()
        Me.groupTabs = New System.Windows.Forms.TabControl()
        Me.Формулы = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Группа1564 = New System.Windows.Forms.GroupBox()
        Me.MyPanelTable1 = New galdelix.Controls.MyPanelTable()
        Me.Строка = New galdelix.Controls.MyTextbox()
        Me.Наименование = New galdelix.Controls.MyTextbox()
        Me.Комментарий = New galdelix.Controls.MyTextbox()
        Me.FormАнализШаблонSub1 = New galdelix.Controls.formDefaultSub()
        Me.Sections = New System.Windows.Forms.TableLayoutPanel()
        Me.PageNavigator1 = New galdelix.Controls.PageNavigator()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Section1.SuspendLayout()
        Me.Группа1562.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.MyPanelTable2.SuspendLayout()
        Me.Section0.SuspendLayout()
        Me.groupTabs.SuspendLayout()
        Me.Формулы.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Группа1564.SuspendLayout()
        Me.MyPanelTable1.SuspendLayout()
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
        Me.Section1.Size = New System.Drawing.Size(897, 65)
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
        Me.Группа1562.Size = New System.Drawing.Size(897, 65)
        Me.Группа1562.TabIndex = 11
        Me.Группа1562.TabStop = False
        Me.Группа1562.Text = "Общая информация"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.MyPanelTable2)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 18)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(897, 47)
        Me.FlowLayoutPanel1.TabIndex = 10
        '
        'MyPanelTable2
        '
        Me.MyPanelTable2.AutoSize = True
        Me.MyPanelTable2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MyPanelTable2.ColumnCount = 6
        Me.MyPanelTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MyPanelTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable2.Controls.Add(Me.Раздел, 1, 1)
        Me.MyPanelTable2.Controls.Add(Me.RecordID, 5, 1)
        Me.MyPanelTable2.Controls.Add(Me.Документ, 3, 1)
        Me.MyPanelTable2.Location = New System.Drawing.Point(7, 8)
        Me.MyPanelTable2.My_AutoFormat = False
        Me.MyPanelTable2.My_Command = galdelix.Controls.MyPanelTable.ObjectCommand.None
        Me.MyPanelTable2.My_GroupID = Nothing
        Me.MyPanelTable2.Name = "MyPanelTable2"
        Me.MyPanelTable2.RowCount = 2
        Me.MyPanelTable2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MyPanelTable2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.MyPanelTable2.Size = New System.Drawing.Size(833, 31)
        Me.MyPanelTable2.TabIndex = 17
        '
        'Раздел
        '
        Me.Раздел.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Раздел.ForeColor = System.Drawing.Color.Black
        Me.Раздел.Location = New System.Drawing.Point(71, 3)
        Me.Раздел.My_Caption = "Раздел:"
        Me.Раздел.My_ConnectionID = -1
        Me.Раздел.My_Fields = Nothing
        Me.Раздел.My_Format = Nothing
        Me.Раздел.My_FormatType = galdelix.Controls.MyTextbox.FormatType.None
        Me.Раздел.My_IsMultiselect = False
        Me.Раздел.My_Name = "Раздел"
        Me.Раздел.My_RegularExpression = ""
        Me.Раздел.My_SQL = ""
        Me.Раздел.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Раздел.My_WaterMarkText = ""
        Me.Раздел.Name = "Раздел"
        Me.Раздел.Size = New System.Drawing.Size(207, 25)
        Me.Раздел.TabIndex = 2
        '
        'RecordID
        '
        Me.RecordID.Enabled = False
        Me.RecordID.ForeColor = System.Drawing.Color.Black
        Me.RecordID.Location = New System.Drawing.Point(730, 3)
        Me.RecordID.My_Caption = "Код:"
        Me.RecordID.My_ConnectionID = -1
        Me.RecordID.My_Fields = Nothing
        Me.RecordID.My_Format = Nothing
        Me.RecordID.My_FormatType = galdelix.Controls.MyTextbox.FormatType.None
        Me.RecordID.My_IsMultiselect = False
        Me.RecordID.My_Name = "RecordID"
        Me.RecordID.My_RegularExpression = ""
        Me.RecordID.My_SQL = ""
        Me.RecordID.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.RecordID.My_WaterMarkText = ""
        Me.RecordID.Name = "RecordID"
        Me.RecordID.Size = New System.Drawing.Size(100, 25)
        Me.RecordID.TabIndex = 14
        '
        'Документ
        '
        Me.Документ.FormattingEnabled = True
        Me.Документ.Location = New System.Drawing.Point(367, 3)
        Me.Документ.My_Caption = "Документ:"
        Me.Документ.My_ConnectionID = -1
        Me.Документ.My_DataSource = "Combobox_ALL_*"
        Me.Документ.My_Fields = Nothing
        Me.Документ.My_Filter = ""
        Me.Документ.My_IsAddBlankRow = False
        Me.Документ.My_IsAutoComplateMode = True
        Me.Документ.My_Name = "Документ"
        Me.Документ.My_SQL = ""
        Me.Документ.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.Dictionary
        Me.Документ.Name = "Документ"
        Me.Документ.Size = New System.Drawing.Size(313, 25)
        Me.Документ.TabIndex = 15
        Me.Документ.TabStop = False
        '
        'Section0
        '
        Me.Section0.AutoScroll = True
        Me.Section0.AutoSize = True
        Me.Section0.Controls.Add(Me.groupTabs)
        Me.Section0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Section0.Location = New System.Drawing.Point(3, 71)
        Me.Section0.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Section0.Name = "Section0"
        Me.Section0.Size = New System.Drawing.Size(897, 468)
        Me.Section0.TabIndex = 3
        '
        'groupTabs
        '
        Me.groupTabs.Controls.Add(Me.Формулы)
        Me.groupTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupTabs.ForeColor = System.Drawing.Color.Black
        Me.groupTabs.Location = New System.Drawing.Point(0, 0)
        Me.groupTabs.Margin = New System.Windows.Forms.Padding(4)
        Me.groupTabs.Name = "groupTabs"
        Me.groupTabs.SelectedIndex = 0
        Me.groupTabs.Size = New System.Drawing.Size(897, 468)
        Me.groupTabs.TabIndex = 9
        '
        'Формулы
        '
        Me.Формулы.AutoScroll = True
        Me.Формулы.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Формулы.Controls.Add(Me.TableLayoutPanel1)
        Me.Формулы.ForeColor = System.Drawing.Color.Black
        Me.Формулы.Location = New System.Drawing.Point(4, 26)
        Me.Формулы.Margin = New System.Windows.Forms.Padding(4)
        Me.Формулы.Name = "Формулы"
        Me.Формулы.Size = New System.Drawing.Size(889, 438)
        Me.Формулы.TabIndex = 1
        Me.Формулы.Text = "Формулы"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Группа1564, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.FormАнализШаблонSub1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(889, 438)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'Группа1564
        '
        Me.Группа1564.AutoSize = True
        Me.Группа1564.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Группа1564.BackColor = System.Drawing.Color.LightGray
        Me.Группа1564.Controls.Add(Me.MyPanelTable1)
        Me.Группа1564.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Группа1564.ForeColor = System.Drawing.Color.Black
        Me.Группа1564.Location = New System.Drawing.Point(4, 4)
        Me.Группа1564.Margin = New System.Windows.Forms.Padding(4)
        Me.Группа1564.Name = "Группа1564"
        Me.Группа1564.Padding = New System.Windows.Forms.Padding(4)
        Me.Группа1564.Size = New System.Drawing.Size(881, 206)
        Me.Группа1564.TabIndex = 0
        Me.Группа1564.TabStop = False
        Me.Группа1564.Text = "Описание строки"
        '
        'MyPanelTable1
        '
        Me.MyPanelTable1.AutoSize = True
        Me.MyPanelTable1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MyPanelTable1.ColumnCount = 4
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.Controls.Add(Me.Строка, 1, 0)
        Me.MyPanelTable1.Controls.Add(Me.Наименование, 3, 0)
        Me.MyPanelTable1.Controls.Add(Me.Комментарий, 0, 1)
        Me.MyPanelTable1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanelTable1.Location = New System.Drawing.Point(4, 22)
        Me.MyPanelTable1.My_AutoFormat = False
        Me.MyPanelTable1.My_Command = galdelix.Controls.MyPanelTable.ObjectCommand.None
        Me.MyPanelTable1.My_GroupID = Nothing
        Me.MyPanelTable1.Name = "MyPanelTable1"
        Me.MyPanelTable1.RowCount = 2
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable1.Size = New System.Drawing.Size(873, 180)
        Me.MyPanelTable1.TabIndex = 13
        '
        'Строка
        '
        Me.Строка.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Строка.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Строка.ForeColor = System.Drawing.Color.Black
        Me.Строка.Location = New System.Drawing.Point(70, 3)
        Me.Строка.My_Caption = "Строка:"
        Me.Строка.My_ConnectionID = 0
        Me.Строка.My_Fields = Nothing
        Me.Строка.My_Format = Nothing
        Me.Строка.My_FormatType = galdelix.Controls.MyTextbox.FormatType.None
        Me.Строка.My_IsMultiselect = False
        Me.Строка.My_Name = "Строка"
        Me.Строка.My_RegularExpression = ""
        Me.Строка.My_SQL = ""
        Me.Строка.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Строка.My_WaterMarkText = ""
        Me.Строка.Name = "Строка"
        Me.Строка.Size = New System.Drawing.Size(100, 30)
        Me.Строка.TabIndex = 0
        Me.Строка.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Наименование
        '
        Me.Наименование.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Наименование.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Наименование.ForeColor = System.Drawing.Color.Black
        Me.Наименование.Location = New System.Drawing.Point(294, 3)
        Me.Наименование.My_Caption = "Наименование:"
        Me.Наименование.My_ConnectionID = -1
        Me.Наименование.My_Fields = Nothing
        Me.Наименование.My_Format = Nothing
        Me.Наименование.My_FormatType = galdelix.Controls.MyTextbox.FormatType.None
        Me.Наименование.My_IsMultiselect = False
        Me.Наименование.My_Name = "Наименование"
        Me.Наименование.My_RegularExpression = ""
        Me.Наименование.My_SQL = ""
        Me.Наименование.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Наименование.My_WaterMarkText = ""
        Me.Наименование.Name = "Наименование"
        Me.Наименование.Size = New System.Drawing.Size(689, 30)
        Me.Наименование.TabIndex = 1
        '
        'Комментарий
        '
        Me.MyPanelTable1.SetColumnSpan(Me.Комментарий, 4)
        Me.Комментарий.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Комментарий.ForeColor = System.Drawing.Color.Black
        Me.Комментарий.Location = New System.Drawing.Point(3, 39)
        Me.Комментарий.Multiline = True
        Me.Комментарий.My_Caption = ""
        Me.Комментарий.My_CaptionLabel = Nothing
        Me.Комментарий.My_ConnectionID = -1
        Me.Комментарий.My_Fields = Nothing
        Me.Комментарий.My_Format = Nothing
        Me.Комментарий.My_FormatType = galdelix.Controls.MyTextbox.FormatType.None
        Me.Комментарий.My_IsMultiselect = False
        Me.Комментарий.My_Name = "Комментарий"
        Me.Комментарий.My_RegularExpression = ""
        Me.Комментарий.My_SQL = ""
        Me.Комментарий.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Комментарий.My_WaterMarkText = ""
        Me.Комментарий.Name = "Комментарий"
        Me.Комментарий.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Комментарий.Size = New System.Drawing.Size(980, 138)
        Me.Комментарий.TabIndex = 19
        '
        'FormАнализШаблонSub1
        '
        Me.FormАнализШаблонSub1.AutoSize = True
        Me.FormАнализШаблонSub1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FormАнализШаблонSub1.ConnectionID = "-1"
        Me.FormАнализШаблонSub1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FormАнализШаблонSub1.Location = New System.Drawing.Point(4, 218)
        Me.FormАнализШаблонSub1.Margin = New System.Windows.Forms.Padding(4)
        Me.FormАнализШаблонSub1.MinimumSize = New System.Drawing.Size(0, 113)
        Me.FormАнализШаблонSub1.Name = "FormАнализШаблонSub1"
        Me.FormАнализШаблонSub1.Size = New System.Drawing.Size(881, 216)
        Me.FormАнализШаблонSub1.SQL = ""
        Me.FormАнализШаблонSub1.TabIndex = 2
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
        Me.Sections.Size = New System.Drawing.Size(903, 576)
        Me.Sections.TabIndex = 1
        '
        'PageNavigator1
        '
        Me.PageNavigator1.AutoSize = True
        Me.PageNavigator1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PageNavigator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.PageNavigator1.DataGridView1 = Nothing
        Me.PageNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageNavigator1.Location = New System.Drawing.Point(4, 545)
        Me.PageNavigator1.Margin = New System.Windows.Forms.Padding(4)
        Me.PageNavigator1.Name = "PageNavigator1"
        Me.PageNavigator1.PageDataGrid1 = Nothing
        Me.PageNavigator1.Pager_Exists = True
        Me.PageNavigator1.Size = New System.Drawing.Size(895, 27)
        Me.PageNavigator1.TabIndex = 4
        '
        'formАнализШаблон
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 576)
        Me.Controls.Add(Me.Sections)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "formАнализШаблон"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Карточка шаблона баланса"
        Me.Section1.ResumeLayout(False)
        Me.Section1.PerformLayout()
        Me.Группа1562.ResumeLayout(False)
        Me.Группа1562.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.MyPanelTable2.ResumeLayout(False)
        Me.MyPanelTable2.PerformLayout()
        Me.Section0.ResumeLayout(False)
        Me.groupTabs.ResumeLayout(False)
        Me.Формулы.ResumeLayout(False)
        Me.Формулы.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Группа1564.ResumeLayout(False)
        Me.Группа1564.PerformLayout()
        Me.MyPanelTable1.ResumeLayout(False)
        Me.MyPanelTable1.PerformLayout()
        Me.Sections.ResumeLayout(False)
        Me.Sections.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Section1 As System.Windows.Forms.Panel
    Friend WithEvents Sections As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Section0 As System.Windows.Forms.Panel
    Friend WithEvents groupTabs As System.Windows.Forms.TabControl
    Friend WithEvents Формулы As System.Windows.Forms.TabPage
    Friend WithEvents Группа1562 As System.Windows.Forms.GroupBox
    Friend WithEvents PageNavigator1 As galdelix.Controls.PageNavigator
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Документ As galdelix.Controls.MyComboBox
    Friend WithEvents MyPanelTable2 As galdelix.Controls.MyPanelTable
    Friend WithEvents Раздел As galdelix.Controls.MyTextbox
    Friend WithEvents RecordID As galdelix.Controls.MyTextbox
    Friend WithEvents Группа1564 As System.Windows.Forms.GroupBox
    Friend WithEvents MyPanelTable1 As galdelix.Controls.MyPanelTable
    Friend WithEvents Строка As galdelix.Controls.MyTextbox
    Friend WithEvents Наименование As galdelix.Controls.MyTextbox
    Friend WithEvents Комментарий As galdelix.Controls.MyTextbox
    Friend WithEvents FormАнализШаблонSub1 As galdelix.Controls.formDefaultSub

End Class
