<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMaster
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMaster))
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButПроверитьОперации = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ButВыполнитьРасчеты = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.ButОткрытьОтчеты = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.MyYear = New System.Windows.Forms.ComboBox()
        Me.ButОткрытьБаланс = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ButИмпортИзExcel = New System.Windows.Forms.Button()
        Me.ButРеквизиты = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Этапыработы = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ButPrevYear = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Date2 = New galdelix.Controls.MyDateTimePicker()
        Me.ButDeleteRecordsALL = New System.Windows.Forms.Button()
        Me.Date1 = New galdelix.Controls.MyDateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.idСтатусДокумента2 = New galdelix.Controls.MyComboBox()
        Me.idСтатусДокумента = New galdelix.Controls.MyComboBox()
        Me.ButИзменитьЗаписи = New System.Windows.Forms.Button()
        Me.ButDeleteRecords = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Этапыработы.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Gainsboro
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.ButПроверитьОперации, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.Label11, 1, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.ButВыполнитьРасчеты, 1, 7)
        Me.TableLayoutPanel2.Controls.Add(Me.Label3, 1, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.FlowLayoutPanel1, 1, 9)
        Me.TableLayoutPanel2.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 0, 6)
        Me.TableLayoutPanel2.Controls.Add(Me.Label9, 0, 8)
        Me.TableLayoutPanel2.Controls.Add(Me.ButИмпортИзExcel, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.ButРеквизиты, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label12, 1, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 11
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(671, 670)
        Me.TableLayoutPanel2.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(153, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(4)
        Me.Label1.Size = New System.Drawing.Size(499, 84)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'ButПроверитьОперации
        '
        Me.ButПроверитьОперации.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ButПроверитьОперации.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButПроверитьОперации.Location = New System.Drawing.Point(452, 330)
        Me.ButПроверитьОперации.Margin = New System.Windows.Forms.Padding(4)
        Me.ButПроверитьОперации.Name = "ButПроверитьОперации"
        Me.ButПроверитьОперации.Size = New System.Drawing.Size(215, 48)
        Me.ButПроверитьОперации.TabIndex = 4
        Me.ButПроверитьОперации.Text = "Проверить операции"
        Me.ButПроверитьОперации.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(153, 382)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(4)
        Me.Label11.Size = New System.Drawing.Size(515, 84)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Следующим этапом с помощью программы необходимо добавить ряд групповых операций " & _
    "по банку, закрыть проводками отчетный период компании, т.е. провести реформацию" & _
    " баланса." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(153, 261)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(4)
        Me.Label10.Size = New System.Drawing.Size(515, 65)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Далее желательно проверить операции и автоматическое назначение бухгалтерских сч" & _
    "етов по дебету и кредиту для импортированных данных"
        '
        'ButВыполнитьРасчеты
        '
        Me.ButВыполнитьРасчеты.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButВыполнитьРасчеты.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButВыполнитьРасчеты.Location = New System.Drawing.Point(452, 470)
        Me.ButВыполнитьРасчеты.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButВыполнитьРасчеты.Name = "ButВыполнитьРасчеты"
        Me.ButВыполнитьРасчеты.Size = New System.Drawing.Size(216, 48)
        Me.ButВыполнитьРасчеты.TabIndex = 8
        Me.ButВыполнитьРасчеты.Text = "Выполнить расчеты"
        Me.ButВыполнитьРасчеты.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(153, 522)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(4)
        Me.Label3.Size = New System.Drawing.Size(515, 65)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "На заключительном этапе откройте БАЛАНС с отчетом о прибылях и убытках или просм" & _
    "отрите промежуточные данные ""Все отчеты"" "
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.SetColumnSpan(Me.FlowLayoutPanel1, 2)
        Me.FlowLayoutPanel1.Controls.Add(Me.ButОткрытьОтчеты)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label8)
        Me.FlowLayoutPanel1.Controls.Add(Me.MyYear)
        Me.FlowLayoutPanel1.Controls.Add(Me.ButОткрытьБаланс)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(248, 607)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(420, 43)
        Me.FlowLayoutPanel1.TabIndex = 11
        '
        'ButОткрытьОтчеты
        '
        Me.ButОткрытьОтчеты.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButОткрытьОтчеты.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButОткрытьОтчеты.Location = New System.Drawing.Point(3, 4)
        Me.ButОткрытьОтчеты.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButОткрытьОтчеты.Name = "ButОткрытьОтчеты"
        Me.ButОткрытьОтчеты.Size = New System.Drawing.Size(142, 35)
        Me.ButОткрытьОтчеты.TabIndex = 8
        Me.ButОткрытьОтчеты.Text = "Все отчеты"
        Me.ButОткрытьОтчеты.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(151, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 19)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Год:"
        '
        'MyYear
        '
        Me.MyYear.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MyYear.FormattingEnabled = True
        Me.MyYear.Location = New System.Drawing.Point(198, 9)
        Me.MyYear.Name = "MyYear"
        Me.MyYear.Size = New System.Drawing.Size(94, 27)
        Me.MyYear.TabIndex = 11
        '
        'ButОткрытьБаланс
        '
        Me.ButОткрытьБаланс.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButОткрытьБаланс.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButОткрытьБаланс.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ButОткрытьБаланс.Location = New System.Drawing.Point(298, 4)
        Me.ButОткрытьБаланс.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButОткрытьБаланс.Name = "ButОткрытьБаланс"
        Me.ButОткрытьБаланс.Size = New System.Drawing.Size(119, 35)
        Me.ButОткрытьБаланс.TabIndex = 8
        Me.ButОткрытьБаланс.Text = "БАЛАНС"
        Me.ButОткрытьБаланс.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 22.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Teal
        Me.Label2.Location = New System.Drawing.Point(5, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(139, 45)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = " Шаг 1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 22.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Teal
        Me.Label4.Location = New System.Drawing.Point(5, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(139, 45)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = " Шаг 2"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 22.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Teal
        Me.Label5.Location = New System.Drawing.Point(5, 271)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(139, 45)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = " Шаг 3"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 22.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Teal
        Me.Label6.Location = New System.Drawing.Point(5, 401)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 45)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = " Шаг 4"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 22.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Teal
        Me.Label9.Location = New System.Drawing.Point(5, 532)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(139, 45)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = " Шаг 5"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButИмпортИзExcel
        '
        Me.ButИмпортИзExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButИмпортИзExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButИмпортИзExcel.Location = New System.Drawing.Point(453, 209)
        Me.ButИмпортИзExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButИмпортИзExcel.MinimumSize = New System.Drawing.Size(0, 48)
        Me.ButИмпортИзExcel.Name = "ButИмпортИзExcel"
        Me.ButИмпортИзExcel.Size = New System.Drawing.Size(214, 48)
        Me.ButИмпортИзExcel.TabIndex = 4
        Me.ButИмпортИзExcel.Text = "Выполнить импорт"
        Me.ButИмпортИзExcel.UseVisualStyleBackColor = True
        '
        'ButРеквизиты
        '
        Me.ButРеквизиты.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButРеквизиты.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButРеквизиты.Location = New System.Drawing.Point(453, 69)
        Me.ButРеквизиты.Margin = New System.Windows.Forms.Padding(4)
        Me.ButРеквизиты.MinimumSize = New System.Drawing.Size(0, 48)
        Me.ButРеквизиты.Name = "ButРеквизиты"
        Me.ButРеквизиты.Size = New System.Drawing.Size(214, 48)
        Me.ButРеквизиты.TabIndex = 4
        Me.ButРеквизиты.Text = "Изменить реквизиты"
        Me.ButРеквизиты.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(153, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(4)
        Me.Label12.Size = New System.Drawing.Size(473, 65)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Введите реквизиты вашей компании, которые будут фигурировать в ваших отчетах. Дл" & _
    "я этого нажмите кнопку Изменить реквизиты"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Этапыработы)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(4, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(685, 708)
        Me.TabControl1.TabIndex = 10
        '
        'Этапыработы
        '
        Me.Этапыработы.Controls.Add(Me.TableLayoutPanel2)
        Me.Этапыработы.Location = New System.Drawing.Point(4, 28)
        Me.Этапыработы.Name = "Этапыработы"
        Me.Этапыработы.Padding = New System.Windows.Forms.Padding(3)
        Me.Этапыработы.Size = New System.Drawing.Size(677, 676)
        Me.Этапыработы.TabIndex = 0
        Me.Этапыработы.Text = "Этапы"
        Me.Этапыработы.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TableLayoutPanel6)
        Me.TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(677, 676)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Сервис"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.Gainsboro
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.GroupBox3, 0, 2)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 5
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(671, 336)
        Me.TableLayoutPanel6.TabIndex = 11
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TableLayoutPanel6.SetColumnSpan(Me.GroupBox1, 2)
        Me.GroupBox1.Controls.Add(Me.ButPrevYear)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Date2)
        Me.GroupBox1.Controls.Add(Me.ButDeleteRecordsALL)
        Me.GroupBox1.Controls.Add(Me.Date1)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(663, 162)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Период обработки данных"
        '
        'ButPrevYear
        '
        Me.ButPrevYear.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ButPrevYear.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButPrevYear.ForeColor = System.Drawing.Color.Black
        Me.ButPrevYear.Location = New System.Drawing.Point(53, 96)
        Me.ButPrevYear.Name = "ButPrevYear"
        Me.ButPrevYear.Size = New System.Drawing.Size(212, 40)
        Me.ButPrevYear.TabIndex = 47
        Me.ButPrevYear.Text = "Предыдущий год"
        Me.ButPrevYear.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(274, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(380, 61)
        Me.Label15.TabIndex = 46
        Me.Label15.Text = "Укажите период обработки данных для удаления или изменения записей. Начальная и к" & _
    "онечная дата будут включены в обработку"
        '
        'Date2
        '
        Me.Date2.Location = New System.Drawing.Point(52, 60)
        Me.Date2.Margin = New System.Windows.Forms.Padding(4)
        Me.Date2.Name = "Date2"
        Me.Date2.Size = New System.Drawing.Size(212, 25)
        Me.Date2.TabIndex = 44
        Me.Date2.Value = New Date(2013, 7, 12, 17, 28, 22, 999)
        '
        'ButDeleteRecordsALL
        '
        Me.ButDeleteRecordsALL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButDeleteRecordsALL.Location = New System.Drawing.Point(277, 96)
        Me.ButDeleteRecordsALL.Margin = New System.Windows.Forms.Padding(4)
        Me.ButDeleteRecordsALL.MinimumSize = New System.Drawing.Size(0, 40)
        Me.ButDeleteRecordsALL.Name = "ButDeleteRecordsALL"
        Me.ButDeleteRecordsALL.Size = New System.Drawing.Size(187, 40)
        Me.ButDeleteRecordsALL.TabIndex = 4
        Me.ButDeleteRecordsALL.Text = "Удалить за период"
        Me.ButDeleteRecordsALL.UseVisualStyleBackColor = True
        '
        'Date1
        '
        Me.Date1.Location = New System.Drawing.Point(52, 27)
        Me.Date1.Margin = New System.Windows.Forms.Padding(4)
        Me.Date1.Name = "Date1"
        Me.Date1.Size = New System.Drawing.Size(212, 25)
        Me.Date1.TabIndex = 45
        Me.Date1.Value = New Date(2013, 7, 12, 17, 28, 22, 999)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 66)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 17)
        Me.Label7.TabIndex = 43
        Me.Label7.Text = "до:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(17, 32)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 17)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "от:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.AutoSize = True
        Me.GroupBox3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.TableLayoutPanel6.SetColumnSpan(Me.GroupBox3, 2)
        Me.GroupBox3.Controls.Add(Me.idСтатусДокумента2)
        Me.GroupBox3.Controls.Add(Me.idСтатусДокумента)
        Me.GroupBox3.Controls.Add(Me.ButИзменитьЗаписи)
        Me.GroupBox3.Controls.Add(Me.ButDeleteRecords)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 173)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(665, 160)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Изменение данных за период"
        '
        'idСтатусДокумента2
        '
        Me.idСтатусДокумента2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.idСтатусДокумента2.FormattingEnabled = True
        Me.idСтатусДокумента2.Location = New System.Drawing.Point(209, 62)
        Me.idСтатусДокумента2.My_Caption = ""
        Me.idСтатусДокумента2.My_CaptionLabel = Nothing
        Me.idСтатусДокумента2.My_ConnectionID = -1
        Me.idСтатусДокумента2.My_DataSource = "Combobox_ALL_idСтатусДокумента"
        Me.idСтатусДокумента2.My_Fields = Nothing
        Me.idСтатусДокумента2.My_Filter = ""
        Me.idСтатусДокумента2.My_IsAddBlankRow = False
        Me.idСтатусДокумента2.My_IsAutoComplateMode = True
        Me.idСтатусДокумента2.My_Name = "idСтатусДокумента"
        Me.idСтатусДокумента2.My_SQL = ""
        Me.idСтатусДокумента2.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.[Standart]
        Me.idСтатусДокумента2.Name = "idСтатусДокумента2"
        Me.idСтатусДокумента2.Size = New System.Drawing.Size(242, 25)
        Me.idСтатусДокумента2.TabIndex = 13
        '
        'idСтатусДокумента
        '
        Me.idСтатусДокумента.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.idСтатусДокумента.FormattingEnabled = True
        Me.idСтатусДокумента.Location = New System.Drawing.Point(209, 29)
        Me.idСтатусДокумента.My_Caption = ""
        Me.idСтатусДокумента.My_CaptionLabel = Nothing
        Me.idСтатусДокумента.My_ConnectionID = -1
        Me.idСтатусДокумента.My_DataSource = "Combobox_ALL_idСтатусДокумента"
        Me.idСтатусДокумента.My_Fields = Nothing
        Me.idСтатусДокумента.My_Filter = ""
        Me.idСтатусДокумента.My_IsAddBlankRow = False
        Me.idСтатусДокумента.My_IsAutoComplateMode = True
        Me.idСтатусДокумента.My_Name = "idСтатусДокумента"
        Me.idСтатусДокумента.My_SQL = ""
        Me.idСтатусДокумента.My_TypeCombobox = galdelix.Controls.MyComboBox.EnumTypeCombobox.Standart
        Me.idСтатусДокумента.Name = "idСтатусДокумента"
        Me.idСтатусДокумента.Size = New System.Drawing.Size(242, 25)
        Me.idСтатусДокумента.TabIndex = 13
        '
        'ButИзменитьЗаписи
        '
        Me.ButИзменитьЗаписи.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButИзменитьЗаписи.Location = New System.Drawing.Point(209, 95)
        Me.ButИзменитьЗаписи.Margin = New System.Windows.Forms.Padding(4)
        Me.ButИзменитьЗаписи.MinimumSize = New System.Drawing.Size(0, 40)
        Me.ButИзменитьЗаписи.Name = "ButИзменитьЗаписи"
        Me.ButИзменитьЗаписи.Size = New System.Drawing.Size(242, 40)
        Me.ButИзменитьЗаписи.TabIndex = 4
        Me.ButИзменитьЗаписи.Text = "Заменить статус"
        Me.ButИзменитьЗаписи.UseVisualStyleBackColor = True
        '
        'ButDeleteRecords
        '
        Me.ButDeleteRecords.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButDeleteRecords.Location = New System.Drawing.Point(472, 27)
        Me.ButDeleteRecords.Margin = New System.Windows.Forms.Padding(4)
        Me.ButDeleteRecords.MinimumSize = New System.Drawing.Size(0, 40)
        Me.ButDeleteRecords.Name = "ButDeleteRecords"
        Me.ButDeleteRecords.Size = New System.Drawing.Size(183, 40)
        Me.ButDeleteRecords.TabIndex = 4
        Me.ButDeleteRecords.Text = "Удалить по статусу"
        Me.ButDeleteRecords.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(33, 61)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(4)
        Me.Label16.Size = New System.Drawing.Size(179, 25)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Новый статус докум-та:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(18, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(4)
        Me.Label14.Size = New System.Drawing.Size(191, 25)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Текущий статус докум-та:"
        '
        'FormMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(693, 716)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "FormMaster"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Мастер работы с программой"
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.Этапыработы.ResumeLayout(False)
        Me.Этапыработы.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButПроверитьОперации As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ButВыполнитьРасчеты As System.Windows.Forms.Button
    Friend WithEvents ButИмпортИзExcel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButОткрытьБаланс As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ButОткрытьОтчеты As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Этапыработы As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Date2 As galdelix.Controls.MyDateTimePicker
    Friend WithEvents Date1 As galdelix.Controls.MyDateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents idСтатусДокумента As galdelix.Controls.MyComboBox
    Friend WithEvents ButDeleteRecords As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ButPrevYear As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MyYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ButРеквизиты As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents idСтатусДокумента2 As galdelix.Controls.MyComboBox
    Friend WithEvents ButИзменитьЗаписи As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ButDeleteRecordsALL As System.Windows.Forms.Button

End Class
