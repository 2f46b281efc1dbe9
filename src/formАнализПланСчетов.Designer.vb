<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formАнализПланСчетов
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
        Me.Section1 = New System.Windows.Forms.Panel()
        Me.Группа1562 = New System.Windows.Forms.GroupBox()
        Me.MyPanelTable1 = New galdelix.Controls.MyPanelTable()
        Me.Описание = New galdelix.Controls.MyTextbox()
        Me.Счет = New galdelix.Controls.MyTextbox()
        Me.Субсчет = New galdelix.Controls.MyTextbox()
        Me.НазваниеСчета = New galdelix.Controls.MyTextbox()
        Me.idАктивПассив = New galdelix.Controls.MyComboBox()
        Me.Валюта = New galdelix.Controls.MyTextbox()
        Me.idСчет = New galdelix.Controls.MyTextbox()
        Me.Вкл = New System.Windows.Forms.CheckBox()
        Me.Sections = New System.Windows.Forms.TableLayoutPanel()
        Me.PageNavigator1 = New galdelix.Controls.PageNavigator()
        Me.Section1.SuspendLayout()
        Me.Группа1562.SuspendLayout()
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
        Me.Section1.Size = New System.Drawing.Size(648, 228)
        Me.Section1.TabIndex = 0
        '
        'Группа1562
        '
        Me.Группа1562.AutoSize = True
        Me.Группа1562.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Группа1562.Controls.Add(Me.MyPanelTable1)
        Me.Группа1562.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Группа1562.Location = New System.Drawing.Point(0, 0)
        Me.Группа1562.Margin = New System.Windows.Forms.Padding(4)
        Me.Группа1562.Name = "Группа1562"
        Me.Группа1562.Padding = New System.Windows.Forms.Padding(4)
        Me.Группа1562.Size = New System.Drawing.Size(648, 228)
        Me.Группа1562.TabIndex = 11
        Me.Группа1562.TabStop = False
        Me.Группа1562.Text = "Реквизиты счета"
        '
        'MyPanelTable1
        '
        Me.MyPanelTable1.AutoSize = True
        Me.MyPanelTable1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MyPanelTable1.ColumnCount = 4
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.MyPanelTable1.Controls.Add(Me.Описание, 1, 5)
        Me.MyPanelTable1.Controls.Add(Me.Счет, 1, 1)
        Me.MyPanelTable1.Controls.Add(Me.Субсчет, 3, 1)
        Me.MyPanelTable1.Controls.Add(Me.НазваниеСчета, 1, 4)
        Me.MyPanelTable1.Controls.Add(Me.idАктивПассив, 1, 2)
        Me.MyPanelTable1.Controls.Add(Me.Валюта, 3, 2)
        Me.MyPanelTable1.Controls.Add(Me.idСчет, 3, 0)
        Me.MyPanelTable1.Controls.Add(Me.Вкл, 1, 0)
        Me.MyPanelTable1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanelTable1.Location = New System.Drawing.Point(4, 21)
        Me.MyPanelTable1.My_AutoFormat = False
        Me.MyPanelTable1.My_Command = galdelix.Controls.MyPanelTable.ObjectCommand.Empty
        Me.MyPanelTable1.My_GroupID = Nothing
        Me.MyPanelTable1.Name = "MyPanelTable1"
        Me.MyPanelTable1.RowCount = 6
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.MyPanelTable1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.MyPanelTable1.Size = New System.Drawing.Size(640, 203)
        Me.MyPanelTable1.TabIndex = 0
        '
        'Описание
        '
        Me.MyPanelTable1.SetColumnSpan(Me.Описание, 3)
        Me.Описание.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Описание.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.Описание.ForeColor = System.Drawing.Color.Black
        Me.Описание.Location = New System.Drawing.Point(117, 147)
        Me.Описание.Multiline = True
        Me.Описание.My_Caption = "Комментарий:"
        Me.Описание.My_ConnectionID = -1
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
        Me.Описание.Size = New System.Drawing.Size(520, 53)
        Me.Описание.TabIndex = 28
        '
        'Счет
        '
        Me.Счет.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Счет.ForeColor = System.Drawing.Color.Black
        Me.Счет.Location = New System.Drawing.Point(117, 33)
        Me.Счет.My_Caption = "Счет:"
        Me.Счет.My_ConnectionID = 0
        Me.Счет.My_Fields = Nothing
        Me.Счет.My_Format = Nothing
        Me.Счет.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.Счет.My_IsMultiselect = False
        Me.Счет.My_Name = "Счет"
        Me.Счет.My_RegularExpression = ""
        Me.Счет.My_SQL = ""
        Me.Счет.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Счет.My_WaterMarkText = ""
        Me.Счет.Name = "Счет"
        Me.Счет.Size = New System.Drawing.Size(229, 24)
        Me.Счет.TabIndex = 2
        '
        'Субсчет
        '
        Me.Субсчет.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Субсчет.ForeColor = System.Drawing.Color.Black
        Me.Субсчет.Location = New System.Drawing.Point(428, 33)
        Me.Субсчет.My_Caption = "Субсчет:"
        Me.Субсчет.My_ConnectionID = 0
        Me.Субсчет.My_Fields = Nothing
        Me.Субсчет.My_Format = Nothing
        Me.Субсчет.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.Субсчет.My_IsMultiselect = False
        Me.Субсчет.My_Name = "Субсчет"
        Me.Субсчет.My_RegularExpression = ""
        Me.Субсчет.My_SQL = ""
        Me.Субсчет.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Субсчет.My_WaterMarkText = ""
        Me.Субсчет.Name = "Субсчет"
        Me.Субсчет.Size = New System.Drawing.Size(209, 24)
        Me.Субсчет.TabIndex = 2
        '
        'НазваниеСчета
        '
        Me.MyPanelTable1.SetColumnSpan(Me.НазваниеСчета, 3)
        Me.НазваниеСчета.Dock = System.Windows.Forms.DockStyle.Fill
        Me.НазваниеСчета.ForeColor = System.Drawing.Color.Black
        Me.НазваниеСчета.Location = New System.Drawing.Point(117, 97)
        Me.НазваниеСчета.Multiline = True
        Me.НазваниеСчета.My_Caption = "Название:"
        Me.НазваниеСчета.My_ConnectionID = 0
        Me.НазваниеСчета.My_Fields = Nothing
        Me.НазваниеСчета.My_Format = Nothing
        Me.НазваниеСчета.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.НазваниеСчета.My_IsMultiselect = False
        Me.НазваниеСчета.My_Name = "НазваниеСчета"
        Me.НазваниеСчета.My_RegularExpression = ""
        Me.НазваниеСчета.My_SQL = ""
        Me.НазваниеСчета.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.НазваниеСчета.My_WaterMarkText = ""
        Me.НазваниеСчета.Name = "НазваниеСчета"
        Me.НазваниеСчета.Size = New System.Drawing.Size(520, 44)
        Me.НазваниеСчета.TabIndex = 7
        '
        'idАктивПассив
        '
        Me.idАктивПассив.BackColor = System.Drawing.Color.White
        Me.idАктивПассив.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.idАктивПассив.Location = New System.Drawing.Point(118, 64)
        Me.idАктивПассив.Margin = New System.Windows.Forms.Padding(4)
        Me.idАктивПассив.My_Caption = "Тип счета:"
        Me.idАктивПассив.My_ConnectionID = -1
        Me.idАктивПассив.My_DataSource = "Combobox_ALL_idАктивПассив"
        Me.idАктивПассив.My_Fields = Nothing
        Me.idАктивПассив.My_Filter = ""
        Me.idАктивПассив.My_Name = "idАктивПассив"
        Me.idАктивПассив.My_SQL = ""
        Me.idАктивПассив.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.DropDownList
        Me.idАктивПассив.Name = "idАктивПассив"
        Me.idАктивПассив.Size = New System.Drawing.Size(227, 26)
        Me.idАктивПассив.TabIndex = 22
        '
        'Валюта
        '
        Me.Валюта.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Валюта.ForeColor = System.Drawing.Color.Black
        Me.Валюта.Location = New System.Drawing.Point(428, 63)
        Me.Валюта.My_Caption = "Валюта:"
        Me.Валюта.My_ConnectionID = 0
        Me.Валюта.My_Fields = Nothing
        Me.Валюта.My_Format = Nothing
        Me.Валюта.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.Валюта.My_IsMultiselect = False
        Me.Валюта.My_Name = "Валюта"
        Me.Валюта.My_RegularExpression = ""
        Me.Валюта.My_SQL = ""
        Me.Валюта.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.Валюта.My_WaterMarkText = ""
        Me.Валюта.Name = "Валюта"
        Me.Валюта.Size = New System.Drawing.Size(209, 24)
        Me.Валюта.TabIndex = 2
        '
        'idСчет
        '
        Me.idСчет.Dock = System.Windows.Forms.DockStyle.Fill
        Me.idСчет.ForeColor = System.Drawing.Color.Black
        Me.idСчет.Location = New System.Drawing.Point(428, 3)
        Me.idСчет.My_Caption = "Код (ID):"
        Me.idСчет.My_ConnectionID = 0
        Me.idСчет.My_Fields = Nothing
        Me.idСчет.My_Format = Nothing
        Me.idСчет.My_FormatType = galdelix.Controls.MyTextbox.FormatType.Text
        Me.idСчет.My_IsMultiselect = False
        Me.idСчет.My_Name = "idСчет"
        Me.idСчет.My_RegularExpression = ""
        Me.idСчет.My_SQL = ""
        Me.idСчет.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.idСчет.My_WaterMarkText = ""
        Me.idСчет.Name = "idСчет"
        Me.idСчет.ReadOnly = True
        Me.idСчет.Size = New System.Drawing.Size(209, 24)
        Me.idСчет.TabIndex = 2
        '
        'Вкл
        '
        Me.Вкл.AutoSize = True
        Me.Вкл.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Вкл.Location = New System.Drawing.Point(118, 4)
        Me.Вкл.Margin = New System.Windows.Forms.Padding(4)
        Me.Вкл.Name = "Вкл"
        Me.Вкл.Size = New System.Drawing.Size(227, 22)
        Me.Вкл.TabIndex = 8
        Me.Вкл.Text = "Включить в учет"
        '
        'Sections
        '
        Me.Sections.AutoSize = True
        Me.Sections.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Sections.ColumnCount = 1
        Me.Sections.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Sections.Controls.Add(Me.Section1, 0, 0)
        Me.Sections.Controls.Add(Me.PageNavigator1, 0, 2)
        Me.Sections.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Sections.Location = New System.Drawing.Point(0, 0)
        Me.Sections.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Sections.Name = "Sections"
        Me.Sections.RowCount = 3
        Me.Sections.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Sections.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Sections.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.Sections.Size = New System.Drawing.Size(654, 307)
        Me.Sections.TabIndex = 1
        '
        'PageNavigator1
        '
        Me.PageNavigator1.AutoSize = True
        Me.PageNavigator1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PageNavigator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.PageNavigator1.DataGridView1 = Nothing
        Me.PageNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageNavigator1.Location = New System.Drawing.Point(4, 276)
        Me.PageNavigator1.Margin = New System.Windows.Forms.Padding(4)
        Me.PageNavigator1.Name = "PageNavigator1"
        Me.PageNavigator1.PageDataGrid1 = Nothing
        Me.PageNavigator1.Pager_Exists = True
        Me.PageNavigator1.Size = New System.Drawing.Size(646, 27)
        Me.PageNavigator1.TabIndex = 4
        '
        'formАнализПланСчетов
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(654, 307)
        Me.Controls.Add(Me.Sections)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "formАнализПланСчетов"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Карточка счета"
        Me.Section1.ResumeLayout(false)
        Me.Section1.PerformLayout
        Me.Группа1562.ResumeLayout(false)
        Me.Группа1562.PerformLayout
        Me.MyPanelTable1.ResumeLayout(false)
        Me.MyPanelTable1.PerformLayout
        Me.Sections.ResumeLayout(false)
        Me.Sections.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents Section1 As System.Windows.Forms.Panel
    Friend WithEvents Sections As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Группа1562 As System.Windows.Forms.GroupBox
    Friend WithEvents PageNavigator1 As galdelix.Controls.PageNavigator
    Friend WithEvents НазваниеСчета As galdelix.Controls.MyTextbox
    Friend WithEvents Валюта As galdelix.Controls.MyTextbox
    Friend WithEvents idАктивПассив As galdelix.Controls.MyComboBox
    Friend WithEvents Субсчет As galdelix.Controls.MyTextbox
    Friend WithEvents Счет As galdelix.Controls.MyTextbox
    Friend WithEvents MyPanelTable1 As galdelix.Controls.MyPanelTable
    Friend WithEvents Описание As galdelix.Controls.MyTextbox
    Friend WithEvents idСчет As galdelix.Controls.MyTextbox
    Friend WithEvents Вкл As System.Windows.Forms.CheckBox
End Class
