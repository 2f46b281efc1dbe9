<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formИмпортИзExcel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formИмпортИзExcel))
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MsExcelFileName = New System.Windows.Forms.ComboBox()
        Me.ButOpenExcel = New System.Windows.Forms.Button()
        Me.ButFind = New System.Windows.Forms.Button()
        Me.ButClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBoxДата = New System.Windows.Forms.GroupBox()
        Me.ListBoxГод = New System.Windows.Forms.ListBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ButImport = New System.Windows.Forms.Button()
        Me.ButPrevYear = New System.Windows.Forms.Button()
        Me.Date2 = New galdelix.Controls.MyDateTimePicker()
        Me.Date1 = New galdelix.Controls.MyDateTimePicker()
        Me.Надпись58 = New System.Windows.Forms.Label()
        Me.Надпись1380 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupTabs = New System.Windows.Forms.TabControl()
        Me.Импорт = New System.Windows.Forms.TabPage()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ВыборФайла = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.WebBank = New galdelix.Controls.MyTextbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ButWebBank = New System.Windows.Forms.Button()
        Me.ButOpenFolder = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.MsExcelFolder = New System.Windows.Forms.ComboBox()
        Me.MsExcelSheet = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Очистка = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButClear = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ColumnsExcel = New System.Windows.Forms.ListBox()
        Me.ButUpdateFields = New System.Windows.Forms.Button()
        Me.ButOpenFile = New System.Windows.Forms.Button()
        Me.Настройка = New System.Windows.Forms.TabPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PageDataGrid_Columns = New galdelix.Controls.PageDataGrid()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ButNext = New System.Windows.Forms.Button()
        Me.ButPrev = New System.Windows.Forms.Button()
        Me.LabelCaption = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.GroupBoxДата.SuspendLayout()
        Me.GroupTabs.SuspendLayout()
        Me.Импорт.SuspendLayout()
        Me.ВыборФайла.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Очистка.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Настройка.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Location = New System.Drawing.Point(3, 277)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 47)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Файл:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MsExcelFileName
        '
        Me.MsExcelFileName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MsExcelFileName.FormattingEnabled = True
        Me.MsExcelFileName.Location = New System.Drawing.Point(104, 288)
        Me.MsExcelFileName.Margin = New System.Windows.Forms.Padding(4)
        Me.MsExcelFileName.Name = "MsExcelFileName"
        Me.MsExcelFileName.Size = New System.Drawing.Size(473, 25)
        Me.MsExcelFileName.TabIndex = 6
        '
        'ButOpenExcel
        '
        Me.ButOpenExcel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButOpenExcel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButOpenExcel.Location = New System.Drawing.Point(585, 281)
        Me.ButOpenExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButOpenExcel.Name = "ButOpenExcel"
        Me.ButOpenExcel.Size = New System.Drawing.Size(122, 39)
        Me.ButOpenExcel.TabIndex = 3
        Me.ButOpenExcel.Text = "Просмотр"
        Me.ButOpenExcel.UseVisualStyleBackColor = True
        '
        'ButFind
        '
        Me.ButFind.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ButFind.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButFind.Location = New System.Drawing.Point(370, 359)
        Me.ButFind.Margin = New System.Windows.Forms.Padding(4)
        Me.ButFind.Name = "ButFind"
        Me.ButFind.Size = New System.Drawing.Size(207, 39)
        Me.ButFind.TabIndex = 3
        Me.ButFind.Text = "Найти файл на диске"
        Me.ButFind.UseVisualStyleBackColor = True
        '
        'ButClose
        '
        Me.ButClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButClose.Location = New System.Drawing.Point(232, 4)
        Me.ButClose.Margin = New System.Windows.Forms.Padding(4)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(106, 39)
        Me.ButClose.TabIndex = 3
        Me.ButClose.Text = "Закрыть"
        Me.ButClose.UseVisualStyleBackColor = True
        '
        'GroupBoxДата
        '
        Me.GroupBoxДата.AutoSize = True
        Me.GroupBoxДата.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxДата.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.GroupBoxДата.BackgroundImage = CType(resources.GetObject("GroupBoxДата.BackgroundImage"), System.Drawing.Image)
        Me.GroupBoxДата.Controls.Add(Me.ListBoxГод)
        Me.GroupBoxДата.Controls.Add(Me.ProgressBar1)
        Me.GroupBoxДата.Controls.Add(Me.ButImport)
        Me.GroupBoxДата.Controls.Add(Me.ButPrevYear)
        Me.GroupBoxДата.Controls.Add(Me.Date2)
        Me.GroupBoxДата.Controls.Add(Me.Date1)
        Me.GroupBoxДата.Controls.Add(Me.Надпись58)
        Me.GroupBoxДата.Controls.Add(Me.Надпись1380)
        Me.GroupBoxДата.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBoxДата.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBoxДата.Location = New System.Drawing.Point(110, 42)
        Me.GroupBoxДата.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxДата.Name = "GroupBoxДата"
        Me.GroupBoxДата.Padding = New System.Windows.Forms.Padding(5)
        Me.GroupBoxДата.Size = New System.Drawing.Size(467, 275)
        Me.GroupBoxДата.TabIndex = 9
        Me.GroupBoxДата.TabStop = False
        Me.GroupBoxДата.Text = "Период импорта данных"
        Me.ToolTip1.SetToolTip(Me.GroupBoxДата, "Для выбора нового файла Excel нажмиет кнопку Вперед>")
        '
        'ListBoxГод
        '
        Me.ListBoxГод.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxГод.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ListBoxГод.FormattingEnabled = True
        Me.ListBoxГод.ItemHeight = 19
        Me.ListBoxГод.Location = New System.Drawing.Point(380, 31)
        Me.ListBoxГод.Margin = New System.Windows.Forms.Padding(0)
        Me.ListBoxГод.Name = "ListBoxГод"
        Me.ListBoxГод.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBoxГод.Size = New System.Drawing.Size(72, 213)
        Me.ListBoxГод.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.ListBoxГод, "Выберите период расчета")
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ProgressBar1.Location = New System.Drawing.Point(56, 127)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(272, 23)
        Me.ProgressBar1.TabIndex = 4
        Me.ProgressBar1.Visible = False
        '
        'ButImport
        '
        Me.ButImport.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ButImport.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButImport.Image = CType(resources.GetObject("ButImport.Image"), System.Drawing.Image)
        Me.ButImport.Location = New System.Drawing.Point(56, 157)
        Me.ButImport.Margin = New System.Windows.Forms.Padding(4)
        Me.ButImport.Name = "ButImport"
        Me.ButImport.Size = New System.Drawing.Size(272, 47)
        Me.ButImport.TabIndex = 3
        Me.ButImport.Text = "Выполнить импорт"
        Me.ButImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButImport.UseVisualStyleBackColor = True
        '
        'ButPrevYear
        '
        Me.ButPrevYear.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ButPrevYear.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButPrevYear.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.ButPrevYear.ForeColor = System.Drawing.Color.Black
        Me.ButPrevYear.Location = New System.Drawing.Point(56, 208)
        Me.ButPrevYear.Name = "ButPrevYear"
        Me.ButPrevYear.Size = New System.Drawing.Size(271, 36)
        Me.ButPrevYear.TabIndex = 46
        Me.ButPrevYear.Text = "Предыдущий год"
        Me.ButPrevYear.UseVisualStyleBackColor = True
        Me.ButPrevYear.Visible = False
        '
        'Date2
        '
        Me.Date2.Location = New System.Drawing.Point(56, 82)
        Me.Date2.Margin = New System.Windows.Forms.Padding(4)
        Me.Date2.Name = "Date2"
        Me.Date2.Size = New System.Drawing.Size(272, 30)
        Me.Date2.TabIndex = 44
        Me.Date2.Value = New Date(2013, 7, 12, 17, 28, 22, 999)
        '
        'Date1
        '
        Me.Date1.Location = New System.Drawing.Point(56, 44)
        Me.Date1.Margin = New System.Windows.Forms.Padding(4)
        Me.Date1.Name = "Date1"
        Me.Date1.NullValue = ""
        Me.Date1.Size = New System.Drawing.Size(272, 30)
        Me.Date1.TabIndex = 45
        Me.Date1.Value = New Date(2013, 7, 12, 17, 28, 22, 999)
        '
        'Надпись58
        '
        Me.Надпись58.AutoSize = True
        Me.Надпись58.BackColor = System.Drawing.Color.Transparent
        Me.Надпись58.Location = New System.Drawing.Point(18, 88)
        Me.Надпись58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Надпись58.Name = "Надпись58"
        Me.Надпись58.Size = New System.Drawing.Size(39, 23)
        Me.Надпись58.TabIndex = 43
        Me.Надпись58.Text = "до:"
        Me.Надпись58.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Надпись1380
        '
        Me.Надпись1380.AutoSize = True
        Me.Надпись1380.BackColor = System.Drawing.Color.Transparent
        Me.Надпись1380.Location = New System.Drawing.Point(18, 51)
        Me.Надпись1380.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Надпись1380.Name = "Надпись1380"
        Me.Надпись1380.Size = New System.Drawing.Size(36, 23)
        Me.Надпись1380.TabIndex = 42
        Me.Надпись1380.Text = "от:"
        Me.Надпись1380.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupTabs
        '
        Me.GroupTabs.Controls.Add(Me.Импорт)
        Me.GroupTabs.Controls.Add(Me.ВыборФайла)
        Me.GroupTabs.Controls.Add(Me.Очистка)
        Me.GroupTabs.Controls.Add(Me.Настройка)
        Me.GroupTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupTabs.Location = New System.Drawing.Point(3, 42)
        Me.GroupTabs.Name = "GroupTabs"
        Me.GroupTabs.SelectedIndex = 0
        Me.GroupTabs.Size = New System.Drawing.Size(739, 471)
        Me.GroupTabs.TabIndex = 1
        '
        'Импорт
        '
        Me.Импорт.BackColor = System.Drawing.Color.Gainsboro
        Me.Импорт.Controls.Add(Me.Label16)
        Me.Импорт.Controls.Add(Me.GroupBoxДата)
        Me.Импорт.Location = New System.Drawing.Point(4, 26)
        Me.Импорт.Name = "Импорт"
        Me.Импорт.Padding = New System.Windows.Forms.Padding(3)
        Me.Импорт.Size = New System.Drawing.Size(731, 441)
        Me.Импорт.TabIndex = 4
        Me.Импорт.Text = "Импорт"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(176, 340)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(401, 17)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Для выбора нового файла Excel нажмите кнопку Вперед>"
        '
        'ВыборФайла
        '
        Me.ВыборФайла.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ВыборФайла.Controls.Add(Me.TableLayoutPanel3)
        Me.ВыборФайла.Location = New System.Drawing.Point(4, 26)
        Me.ВыборФайла.Name = "ВыборФайла"
        Me.ВыборФайла.Padding = New System.Windows.Forms.Padding(10)
        Me.ВыборФайла.Size = New System.Drawing.Size(731, 441)
        Me.ВыборФайла.TabIndex = 0
        Me.ВыборФайла.Text = "Выбор файла"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 130.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.ButOpenExcel, 2, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label9, 0, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label8, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.WebBank, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label7, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.ButWebBank, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.ButOpenFolder, 2, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label12, 0, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.MsExcelFileName, 1, 5)
        Me.TableLayoutPanel3.Controls.Add(Me.MsExcelFolder, 1, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.MsExcelSheet, 1, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.Label4, 0, 6)
        Me.TableLayoutPanel3.Controls.Add(Me.ButFind, 1, 7)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 9
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(711, 421)
        Me.TableLayoutPanel3.TabIndex = 43
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label2, 3)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(5)
        Me.Label2.Size = New System.Drawing.Size(705, 61)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(44, 184)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 17)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Папка:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'WebBank
        '
        Me.WebBank.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.WebBank.ForeColor = System.Drawing.Color.DarkBlue
        Me.WebBank.Location = New System.Drawing.Point(103, 72)
        Me.WebBank.My_Caption = ""
        Me.WebBank.My_CaptionLabel = Nothing
        Me.WebBank.My_ConnectionID = -1
        Me.WebBank.My_Fields = Nothing
        Me.WebBank.My_Format = Nothing
        Me.WebBank.My_FormatType = galdelix.Controls.MyTextbox.FormatType.RegularExpression
        Me.WebBank.My_IsMultiselect = False
        Me.WebBank.My_Name = "WebBank"
        Me.WebBank.My_RegularExpression = "^(https?:\/\/)?([\da-z\.-]+)\.([a-z\.]{2,6})([\/\w \.-]*)*\/?$"
        Me.WebBank.My_SQL = ""
        Me.WebBank.My_WaterMarkColor = System.Drawing.Color.Gray
        Me.WebBank.My_WaterMarkText = "http://www.bm.ru"
        Me.WebBank.Name = "WebBank"
        Me.WebBank.Size = New System.Drawing.Size(475, 25)
        Me.WebBank.TabIndex = 40
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(3, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 47)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Сайт:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ButWebBank
        '
        Me.ButWebBank.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButWebBank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButWebBank.Location = New System.Drawing.Point(585, 65)
        Me.ButWebBank.Margin = New System.Windows.Forms.Padding(4)
        Me.ButWebBank.Name = "ButWebBank"
        Me.ButWebBank.Size = New System.Drawing.Size(122, 39)
        Me.ButWebBank.TabIndex = 3
        Me.ButWebBank.Text = "Перейти"
        Me.ButWebBank.UseVisualStyleBackColor = True
        '
        'ButOpenFolder
        '
        Me.ButOpenFolder.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.ButOpenFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButOpenFolder.Location = New System.Drawing.Point(585, 173)
        Me.ButOpenFolder.Margin = New System.Windows.Forms.Padding(4)
        Me.ButOpenFolder.Name = "ButOpenFolder"
        Me.ButOpenFolder.Size = New System.Drawing.Size(122, 39)
        Me.ButOpenFolder.TabIndex = 3
        Me.ButOpenFolder.Text = "Открыть"
        Me.ButOpenFolder.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label6, 3)
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(3, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(5)
        Me.Label6.Size = New System.Drawing.Size(705, 61)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.Label12, 3)
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Location = New System.Drawing.Point(3, 216)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(5)
        Me.Label12.Size = New System.Drawing.Size(705, 61)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = resources.GetString("Label12.Text")
        '
        'MsExcelFolder
        '
        Me.MsExcelFolder.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.MsExcelFolder.FormattingEnabled = True
        Me.MsExcelFolder.Location = New System.Drawing.Point(103, 180)
        Me.MsExcelFolder.Name = "MsExcelFolder"
        Me.MsExcelFolder.Size = New System.Drawing.Size(474, 25)
        Me.MsExcelFolder.TabIndex = 44
        '
        'MsExcelSheet
        '
        Me.MsExcelSheet.FormattingEnabled = True
        Me.MsExcelSheet.Location = New System.Drawing.Point(103, 327)
        Me.MsExcelSheet.Name = "MsExcelSheet"
        Me.MsExcelSheet.Size = New System.Drawing.Size(474, 25)
        Me.MsExcelSheet.TabIndex = 46
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 331)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 17)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Страница:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Очистка
        '
        Me.Очистка.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Очистка.Controls.Add(Me.TableLayoutPanel2)
        Me.Очистка.Location = New System.Drawing.Point(4, 26)
        Me.Очистка.Name = "Очистка"
        Me.Очистка.Padding = New System.Windows.Forms.Padding(10)
        Me.Очистка.Size = New System.Drawing.Size(731, 441)
        Me.Очистка.TabIndex = 3
        Me.Очистка.Text = "Очистка"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 250.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Label1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ButClear, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Label11, 1, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label10, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.ColumnsExcel, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ButUpdateFields, 1, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.ButOpenFile, 1, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(711, 421)
        Me.TableLayoutPanel2.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(253, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(5)
        Me.Label1.Size = New System.Drawing.Size(455, 95)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'ButClear
        '
        Me.ButClear.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.ButClear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButClear.Location = New System.Drawing.Point(481, 242)
        Me.ButClear.Margin = New System.Windows.Forms.Padding(4)
        Me.ButClear.Name = "ButClear"
        Me.ButClear.Size = New System.Drawing.Size(226, 40)
        Me.ButClear.TabIndex = 4
        Me.ButClear.Text = "Очистить выписку"
        Me.ButClear.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(253, 286)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(5)
        Me.Label11.Size = New System.Drawing.Size(455, 78)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "После того, как вы исправили названия полей в Excel файле, то можно нажать кнопку " & _
            """Обновить данные о полях"". Информация о них будет заново прочитана из файла и от" & _
            "образится на форме"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(253, 143)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(5)
        Me.Label10.Size = New System.Drawing.Size(455, 95)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'ColumnsExcel
        '
        Me.ColumnsExcel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ColumnsExcel.FormattingEnabled = True
        Me.ColumnsExcel.ItemHeight = 17
        Me.ColumnsExcel.Location = New System.Drawing.Point(3, 3)
        Me.ColumnsExcel.Name = "ColumnsExcel"
        Me.TableLayoutPanel2.SetRowSpan(Me.ColumnsExcel, 6)
        Me.ColumnsExcel.Size = New System.Drawing.Size(244, 415)
        Me.ColumnsExcel.TabIndex = 5
        '
        'ButUpdateFields
        '
        Me.ButUpdateFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButUpdateFields.Location = New System.Drawing.Point(481, 367)
        Me.ButUpdateFields.Name = "ButUpdateFields"
        Me.ButUpdateFields.Size = New System.Drawing.Size(227, 40)
        Me.ButUpdateFields.TabIndex = 8
        Me.ButUpdateFields.Text = "Обновить данные о полях"
        Me.ButUpdateFields.UseVisualStyleBackColor = True
        '
        'ButOpenFile
        '
        Me.ButOpenFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButOpenFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButOpenFile.Location = New System.Drawing.Point(482, 99)
        Me.ButOpenFile.Margin = New System.Windows.Forms.Padding(4)
        Me.ButOpenFile.MinimumSize = New System.Drawing.Size(0, 40)
        Me.ButOpenFile.Name = "ButOpenFile"
        Me.ButOpenFile.Size = New System.Drawing.Size(225, 40)
        Me.ButOpenFile.TabIndex = 4
        Me.ButOpenFile.Text = "Изменить файл"
        Me.ButOpenFile.UseVisualStyleBackColor = True
        '
        'Настройка
        '
        Me.Настройка.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Настройка.Controls.Add(Me.TableLayoutPanel1)
        Me.Настройка.Location = New System.Drawing.Point(4, 26)
        Me.Настройка.Name = "Настройка"
        Me.Настройка.Padding = New System.Windows.Forms.Padding(3)
        Me.Настройка.Size = New System.Drawing.Size(731, 441)
        Me.Настройка.TabIndex = 1
        Me.Настройка.Text = "Настройка"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PageDataGrid_Columns, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(725, 435)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'PageDataGrid_Columns
        '
        Me.PageDataGrid_Columns.AutoSize = True
        Me.PageDataGrid_Columns.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.PageDataGrid_Columns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PageDataGrid_Columns.Location = New System.Drawing.Point(4, 65)
        Me.PageDataGrid_Columns.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PageDataGrid_Columns.MinimumSize = New System.Drawing.Size(0, 106)
        Me.PageDataGrid_Columns.Name = "PageDataGrid_Columns"
        Me.PageDataGrid_Columns.Size = New System.Drawing.Size(717, 366)
        Me.PageDataGrid_Columns.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(690, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "На этом примере вы можете увидеть вариант копирования данных из таблицы Excel в б" & _
            "азу данных"
        '
        'ButNext
        '
        Me.ButNext.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButNext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButNext.Location = New System.Drawing.Point(118, 4)
        Me.ButNext.Margin = New System.Windows.Forms.Padding(4)
        Me.ButNext.Name = "ButNext"
        Me.ButNext.Size = New System.Drawing.Size(106, 39)
        Me.ButNext.TabIndex = 3
        Me.ButNext.Text = "Вперед>"
        Me.ButNext.UseVisualStyleBackColor = True
        '
        'ButPrev
        '
        Me.ButPrev.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ButPrev.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButPrev.Location = New System.Drawing.Point(4, 4)
        Me.ButPrev.Margin = New System.Windows.Forms.Padding(4)
        Me.ButPrev.Name = "ButPrev"
        Me.ButPrev.Size = New System.Drawing.Size(106, 39)
        Me.ButPrev.TabIndex = 3
        Me.ButPrev.Text = "<Назад"
        Me.ButPrev.UseVisualStyleBackColor = True
        '
        'LabelCaption
        '
        Me.LabelCaption.AutoSize = True
        Me.LabelCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.LabelCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelCaption.Font = New System.Drawing.Font("Arial", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LabelCaption.Location = New System.Drawing.Point(3, 0)
        Me.LabelCaption.Name = "LabelCaption"
        Me.LabelCaption.Padding = New System.Windows.Forms.Padding(10)
        Me.LabelCaption.Size = New System.Drawing.Size(739, 39)
        Me.LabelCaption.TabIndex = 0
        Me.LabelCaption.Text = "-"
        Me.LabelCaption.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.LabelCaption, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.GroupTabs, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.FlowLayoutPanel1, 0, 2)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(5, 5)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 4
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(745, 569)
        Me.TableLayoutPanel4.TabIndex = 4
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.AutoSize = True
        Me.FlowLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.FlowLayoutPanel1.Controls.Add(Me.ButPrev)
        Me.FlowLayoutPanel1.Controls.Add(Me.ButNext)
        Me.FlowLayoutPanel1.Controls.Add(Me.ButClose)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(400, 519)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(342, 47)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'formИмпортИзExcel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(755, 579)
        Me.Controls.Add(Me.TableLayoutPanel4)
        Me.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Name = "formИмпортИзExcel"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Импорт из Excel"
        Me.GroupBoxДата.ResumeLayout(False)
        Me.GroupBoxДата.PerformLayout()
        Me.GroupTabs.ResumeLayout(False)
        Me.Импорт.ResumeLayout(False)
        Me.Импорт.PerformLayout()
        Me.ВыборФайла.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.Очистка.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Настройка.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MsExcelFileName As System.Windows.Forms.ComboBox
    Friend WithEvents ButOpenExcel As System.Windows.Forms.Button
    Friend WithEvents ButClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButFind As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupTabs As System.Windows.Forms.TabControl
    Friend WithEvents ВыборФайла As System.Windows.Forms.TabPage
    Friend WithEvents Очистка As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnsExcel As System.Windows.Forms.ListBox
    Friend WithEvents ButClear As System.Windows.Forms.Button
    Friend WithEvents Настройка As System.Windows.Forms.TabPage
    Friend WithEvents ButNext As System.Windows.Forms.Button
    Friend WithEvents ButPrev As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ButWebBank As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ButOpenFolder As System.Windows.Forms.Button
    Friend WithEvents WebBank As galdelix.Controls.MyTextbox
    Friend WithEvents ButOpenFile As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LabelCaption As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ButUpdateFields As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PageDataGrid_Columns As galdelix.Controls.PageDataGrid
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MsExcelFolder As System.Windows.Forms.ComboBox
    Friend WithEvents MsExcelSheet As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Импорт As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxДата As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ButImport As System.Windows.Forms.Button
    Friend WithEvents ButPrevYear As System.Windows.Forms.Button
    Friend WithEvents Date2 As galdelix.Controls.MyDateTimePicker
    Friend WithEvents Date1 As galdelix.Controls.MyDateTimePicker
    Friend WithEvents Надпись58 As System.Windows.Forms.Label
    Friend WithEvents Надпись1380 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ListBoxГод As System.Windows.Forms.ListBox
End Class
