Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.UPLOAD = New System.Windows.Forms.Button()
        Me.SAVE_GOOGLE = New System.Windows.Forms.Button()
        Me.SAVE_EXCEL = New System.Windows.Forms.Button()
        Me.SAVE_RAW_DATA = New System.Windows.Forms.Button()
        Me.SAVE_AS_TEXT = New System.Windows.Forms.Button()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.OPEN_FILE = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckAllBox = New System.Windows.Forms.CheckBox()
        Me.BARO_CheckBox = New System.Windows.Forms.CheckBox()
        Me.TEMP_CheckBox = New System.Windows.Forms.CheckBox()
        Me.DOPC_Checkbox = New System.Windows.Forms.CheckBox()
        Me.RES_CheckBox = New System.Windows.Forms.CheckBox()
        Me.EC_CheckBox = New System.Windows.Forms.CheckBox()
        Me.SSG_CheckBox = New System.Windows.Forms.CheckBox()
        Me.SAL_CheckBox = New System.Windows.Forms.CheckBox()
        Me.TDS_CheckBox = New System.Windows.Forms.CheckBox()
        Me.OSGB_CheckBox = New System.Windows.Forms.CheckBox()
        Me.ALT_CheckBox = New System.Windows.Forms.CheckBox()
        Me.LON_CheckBox = New System.Windows.Forms.CheckBox()
        Me.LAT_CheckBox = New System.Windows.Forms.CheckBox()
        Me.French_Button = New System.Windows.Forms.RadioButton()
        Me.German_Button = New System.Windows.Forms.RadioButton()
        Me.English_Button = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.DOmG_Checkbox = New System.Windows.Forms.CheckBox()
        Me.UTM_CheckBox = New System.Windows.Forms.CheckBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip8 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip9 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FILE_NAME_BOX = New System.Windows.Forms.TextBox()
        Me.DO_CAL_100_BOX = New System.Windows.Forms.TextBox()
        Me.DO_ZERO_CAL_BOX = New System.Windows.Forms.TextBox()
        Me.EC_NOTE_BOX = New System.Windows.Forms.TextBox()
        Me.EC_CAL_BOX = New System.Windows.Forms.TextBox()
        Me.OSGB_BOX = New System.Windows.Forms.TextBox()
        Me.DD_DD_BUTTON = New System.Windows.Forms.RadioButton()
        Me.DD_MM_BUTTON = New System.Windows.Forms.RadioButton()
        Me.UTM_BOX = New System.Windows.Forms.TextBox()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BARO_BOX = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TEMP_BOX = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DOmG_Box = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DOPC_BOX = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.RES_BOX = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.EC_BOX = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.SSG_BOX = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.SAL_BOX = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TDS_BOX = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ALT_BOX = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LON_BOX = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LAT_BOX = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox9.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'UPLOAD
        '
        Me.UPLOAD.BackColor = System.Drawing.Color.Gainsboro
        Me.UPLOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UPLOAD.Location = New System.Drawing.Point(479, 345)
        Me.UPLOAD.Name = "UPLOAD"
        Me.UPLOAD.Size = New System.Drawing.Size(104, 52)
        Me.UPLOAD.TabIndex = 0
        Me.UPLOAD.Text = "Upload Data From DO Meter"
        Me.ToolTip1.SetToolTip(Me.UPLOAD, "Connect a DO Meter and upload logged data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Conn" & _
                "ecter un DO Meter et téléverser les données enregistrées" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DO Meter" & _
                " anschließen und aufgezeichnete Daten hochladen")
        Me.UPLOAD.UseVisualStyleBackColor = False
        '
        'SAVE_GOOGLE
        '
        Me.SAVE_GOOGLE.BackColor = System.Drawing.Color.Gainsboro
        Me.SAVE_GOOGLE.Location = New System.Drawing.Point(592, 403)
        Me.SAVE_GOOGLE.Name = "SAVE_GOOGLE"
        Me.SAVE_GOOGLE.Size = New System.Drawing.Size(105, 52)
        Me.SAVE_GOOGLE.TabIndex = 1
        Me.SAVE_GOOGLE.Text = "Export as Google File"
        Me.ToolTip1.SetToolTip(Me.SAVE_GOOGLE, resources.GetString("SAVE_GOOGLE.ToolTip"))
        Me.SAVE_GOOGLE.UseVisualStyleBackColor = False
        '
        'SAVE_EXCEL
        '
        Me.SAVE_EXCEL.BackColor = System.Drawing.Color.Gainsboro
        Me.SAVE_EXCEL.Location = New System.Drawing.Point(592, 345)
        Me.SAVE_EXCEL.Name = "SAVE_EXCEL"
        Me.SAVE_EXCEL.Size = New System.Drawing.Size(105, 52)
        Me.SAVE_EXCEL.TabIndex = 2
        Me.SAVE_EXCEL.Text = "Export as Excel File"
        Me.ToolTip1.SetToolTip(Me.SAVE_EXCEL, resources.GetString("SAVE_EXCEL.ToolTip"))
        Me.SAVE_EXCEL.UseVisualStyleBackColor = False
        '
        'SAVE_RAW_DATA
        '
        Me.SAVE_RAW_DATA.BackColor = System.Drawing.Color.Gainsboro
        Me.SAVE_RAW_DATA.Location = New System.Drawing.Point(479, 461)
        Me.SAVE_RAW_DATA.Name = "SAVE_RAW_DATA"
        Me.SAVE_RAW_DATA.Size = New System.Drawing.Size(104, 52)
        Me.SAVE_RAW_DATA.TabIndex = 3
        Me.SAVE_RAW_DATA.Text = "Save as Raw Data"
        Me.ToolTip1.SetToolTip(Me.SAVE_RAW_DATA, resources.GetString("SAVE_RAW_DATA.ToolTip"))
        Me.SAVE_RAW_DATA.UseVisualStyleBackColor = False
        '
        'SAVE_AS_TEXT
        '
        Me.SAVE_AS_TEXT.BackColor = System.Drawing.Color.Gainsboro
        Me.SAVE_AS_TEXT.Location = New System.Drawing.Point(592, 461)
        Me.SAVE_AS_TEXT.Name = "SAVE_AS_TEXT"
        Me.SAVE_AS_TEXT.Size = New System.Drawing.Size(105, 52)
        Me.SAVE_AS_TEXT.TabIndex = 4
        Me.SAVE_AS_TEXT.Text = "Export as Text Report"
        Me.ToolTip1.SetToolTip(Me.SAVE_AS_TEXT, resources.GetString("SAVE_AS_TEXT.ToolTip"))
        Me.SAVE_AS_TEXT.UseVisualStyleBackColor = False
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(6, 26)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(184, 439)
        Me.CheckedListBox1.TabIndex = 5
        Me.CheckedListBox1.ThreeDCheckBoxes = True
        Me.ToolTip8.SetToolTip(Me.CheckedListBox1, resources.GetString("CheckedListBox1.ToolTip"))
        '
        'OPEN_FILE
        '
        Me.OPEN_FILE.BackColor = System.Drawing.Color.Gainsboro
        Me.OPEN_FILE.Location = New System.Drawing.Point(479, 403)
        Me.OPEN_FILE.Name = "OPEN_FILE"
        Me.OPEN_FILE.Size = New System.Drawing.Size(104, 52)
        Me.OPEN_FILE.TabIndex = 6
        Me.OPEN_FILE.Text = "Open Raw Data File"
        Me.ToolTip1.SetToolTip(Me.OPEN_FILE, resources.GetString("OPEN_FILE.ToolTip"))
        Me.OPEN_FILE.UseVisualStyleBackColor = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 1000
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CheckAllBox
        '
        Me.CheckAllBox.AutoSize = True
        Me.CheckAllBox.Location = New System.Drawing.Point(21, 18)
        Me.CheckAllBox.Name = "CheckAllBox"
        Me.CheckAllBox.Size = New System.Drawing.Size(130, 17)
        Me.CheckAllBox.TabIndex = 27
        Me.CheckAllBox.Text = "Check / Un-Check All"
        Me.ToolTip1.SetToolTip(Me.CheckAllBox, "Check or UnCheck all items in the list below")
        Me.CheckAllBox.UseVisualStyleBackColor = True
        '
        'BARO_CheckBox
        '
        Me.BARO_CheckBox.AutoSize = True
        Me.BARO_CheckBox.Checked = True
        Me.BARO_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.BARO_CheckBox.Location = New System.Drawing.Point(194, 32)
        Me.BARO_CheckBox.Name = "BARO_CheckBox"
        Me.BARO_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.BARO_CheckBox.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.BARO_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.BARO_CheckBox.UseVisualStyleBackColor = True
        '
        'TEMP_CheckBox
        '
        Me.TEMP_CheckBox.AutoSize = True
        Me.TEMP_CheckBox.Checked = True
        Me.TEMP_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TEMP_CheckBox.Location = New System.Drawing.Point(194, 13)
        Me.TEMP_CheckBox.Name = "TEMP_CheckBox"
        Me.TEMP_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.TEMP_CheckBox.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.TEMP_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen")
        Me.TEMP_CheckBox.UseVisualStyleBackColor = True
        '
        'DOPC_Checkbox
        '
        Me.DOPC_Checkbox.AutoSize = True
        Me.DOPC_Checkbox.Checked = True
        Me.DOPC_Checkbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DOPC_Checkbox.Location = New System.Drawing.Point(194, 16)
        Me.DOPC_Checkbox.Name = "DOPC_Checkbox"
        Me.DOPC_Checkbox.Size = New System.Drawing.Size(15, 14)
        Me.DOPC_Checkbox.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.DOPC_Checkbox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.DOPC_Checkbox.UseVisualStyleBackColor = True
        '
        'RES_CheckBox
        '
        Me.RES_CheckBox.AutoSize = True
        Me.RES_CheckBox.Checked = True
        Me.RES_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RES_CheckBox.Location = New System.Drawing.Point(194, 37)
        Me.RES_CheckBox.Name = "RES_CheckBox"
        Me.RES_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.RES_CheckBox.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.RES_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.RES_CheckBox.UseVisualStyleBackColor = True
        '
        'EC_CheckBox
        '
        Me.EC_CheckBox.AutoSize = True
        Me.EC_CheckBox.Checked = True
        Me.EC_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EC_CheckBox.Location = New System.Drawing.Point(194, 18)
        Me.EC_CheckBox.Name = "EC_CheckBox"
        Me.EC_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.EC_CheckBox.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.EC_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.EC_CheckBox.UseVisualStyleBackColor = True
        '
        'SSG_CheckBox
        '
        Me.SSG_CheckBox.AutoSize = True
        Me.SSG_CheckBox.Checked = True
        Me.SSG_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SSG_CheckBox.Location = New System.Drawing.Point(188, 54)
        Me.SSG_CheckBox.Name = "SSG_CheckBox"
        Me.SSG_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.SSG_CheckBox.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.SSG_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.SSG_CheckBox.UseVisualStyleBackColor = True
        '
        'SAL_CheckBox
        '
        Me.SAL_CheckBox.AutoSize = True
        Me.SAL_CheckBox.Checked = True
        Me.SAL_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SAL_CheckBox.Location = New System.Drawing.Point(188, 33)
        Me.SAL_CheckBox.Name = "SAL_CheckBox"
        Me.SAL_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.SAL_CheckBox.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.SAL_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.SAL_CheckBox.UseVisualStyleBackColor = True
        '
        'TDS_CheckBox
        '
        Me.TDS_CheckBox.AutoSize = True
        Me.TDS_CheckBox.Checked = True
        Me.TDS_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TDS_CheckBox.Location = New System.Drawing.Point(188, 15)
        Me.TDS_CheckBox.Name = "TDS_CheckBox"
        Me.TDS_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.TDS_CheckBox.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.TDS_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.TDS_CheckBox.UseVisualStyleBackColor = True
        '
        'OSGB_CheckBox
        '
        Me.OSGB_CheckBox.AutoSize = True
        Me.OSGB_CheckBox.Location = New System.Drawing.Point(187, 80)
        Me.OSGB_CheckBox.Name = "OSGB_CheckBox"
        Me.OSGB_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.OSGB_CheckBox.TabIndex = 40
        Me.ToolTip1.SetToolTip(Me.OSGB_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.OSGB_CheckBox.UseVisualStyleBackColor = True
        '
        'ALT_CheckBox
        '
        Me.ALT_CheckBox.AutoSize = True
        Me.ALT_CheckBox.Checked = True
        Me.ALT_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ALT_CheckBox.Location = New System.Drawing.Point(187, 61)
        Me.ALT_CheckBox.Name = "ALT_CheckBox"
        Me.ALT_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.ALT_CheckBox.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.ALT_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.ALT_CheckBox.UseVisualStyleBackColor = True
        '
        'LON_CheckBox
        '
        Me.LON_CheckBox.AutoSize = True
        Me.LON_CheckBox.Checked = True
        Me.LON_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LON_CheckBox.Location = New System.Drawing.Point(187, 42)
        Me.LON_CheckBox.Name = "LON_CheckBox"
        Me.LON_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.LON_CheckBox.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.LON_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.LON_CheckBox.UseVisualStyleBackColor = True
        '
        'LAT_CheckBox
        '
        Me.LAT_CheckBox.AutoSize = True
        Me.LAT_CheckBox.Checked = True
        Me.LAT_CheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.LAT_CheckBox.Location = New System.Drawing.Point(187, 23)
        Me.LAT_CheckBox.Name = "LAT_CheckBox"
        Me.LAT_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.LAT_CheckBox.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.LAT_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.LAT_CheckBox.UseVisualStyleBackColor = True
        '
        'French_Button
        '
        Me.French_Button.AutoSize = True
        Me.French_Button.Image = Global.OxiLink.My.Resources.Resources.FLGFRAN
        Me.French_Button.Location = New System.Drawing.Point(556, 151)
        Me.French_Button.Name = "French_Button"
        Me.French_Button.Size = New System.Drawing.Size(46, 32)
        Me.French_Button.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.French_Button, "Basculer sur la langue française")
        Me.French_Button.UseVisualStyleBackColor = True
        '
        'German_Button
        '
        Me.German_Button.AutoSize = True
        Me.German_Button.Image = Global.OxiLink.My.Resources.Resources.FLGGERM
        Me.German_Button.Location = New System.Drawing.Point(634, 151)
        Me.German_Button.Name = "German_Button"
        Me.German_Button.Size = New System.Drawing.Size(46, 32)
        Me.German_Button.TabIndex = 46
        Me.ToolTip1.SetToolTip(Me.German_Button, "Sprache auf Deutsch umschalten")
        Me.German_Button.UseVisualStyleBackColor = True
        '
        'English_Button
        '
        Me.English_Button.AutoSize = True
        Me.English_Button.Checked = True
        Me.English_Button.Image = Global.OxiLink.My.Resources.Resources.FLGUK
        Me.English_Button.Location = New System.Drawing.Point(483, 151)
        Me.English_Button.Name = "English_Button"
        Me.English_Button.Size = New System.Drawing.Size(46, 32)
        Me.English_Button.TabIndex = 45
        Me.English_Button.TabStop = True
        Me.ToolTip1.SetToolTip(Me.English_Button, "Switch to English language")
        Me.English_Button.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label28)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.TextBox4)
        Me.GroupBox9.Controls.Add(Me.TextBox3)
        Me.GroupBox9.Controls.Add(Me.TextBox2)
        Me.GroupBox9.Location = New System.Drawing.Point(479, 217)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(201, 98)
        Me.GroupBox9.TabIndex = 48
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Report Header"
        Me.ToolTip1.SetToolTip(Me.GroupBox9, "This information will be included at the top of your Text Report " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ce" & _
                "tte information sera incluse dans votre rapport texte " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dies" & _
                "e Informationen werden in Ihrem Textreport umfaßt  ")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(1, 71)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(60, 13)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = " Site name:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(3, 45)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(60, 13)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "  Company:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 18)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(54, 13)
        Me.Label26.TabIndex = 3
        Me.Label26.Text = " Operator:"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(66, 68)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(124, 20)
        Me.TextBox4.TabIndex = 2
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(66, 42)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(124, 20)
        Me.TextBox3.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(66, 15)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(124, 20)
        Me.TextBox2.TabIndex = 0
        '
        'DOmG_Checkbox
        '
        Me.DOmG_Checkbox.AutoSize = True
        Me.DOmG_Checkbox.Checked = True
        Me.DOmG_Checkbox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DOmG_Checkbox.Location = New System.Drawing.Point(195, 37)
        Me.DOmG_Checkbox.Name = "DOmG_Checkbox"
        Me.DOmG_Checkbox.Size = New System.Drawing.Size(15, 14)
        Me.DOmG_Checkbox.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.DOmG_Checkbox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.DOmG_Checkbox.UseVisualStyleBackColor = True
        '
        'UTM_CheckBox
        '
        Me.UTM_CheckBox.AutoSize = True
        Me.UTM_CheckBox.Location = New System.Drawing.Point(187, 99)
        Me.UTM_CheckBox.Name = "UTM_CheckBox"
        Me.UTM_CheckBox.Size = New System.Drawing.Size(15, 14)
        Me.UTM_CheckBox.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.UTM_CheckBox, "Check box to include this data in exports" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cocher la" & _
                " case pour inclure ces données dans l'exportation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Box " & _
                "zum Exportieren der Daten mit Tick versehen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.UTM_CheckBox.UseVisualStyleBackColor = True
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 57600
        Me.SerialPort1.ReadBufferSize = 64000
        Me.SerialPort1.ReadTimeout = 5000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ToolTip8
        '
        Me.ToolTip8.AutomaticDelay = 1000
        Me.ToolTip8.AutoPopDelay = 15000
        Me.ToolTip8.InitialDelay = 1000
        Me.ToolTip8.IsBalloon = True
        Me.ToolTip8.ReshowDelay = 200
        Me.ToolTip8.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip8.ToolTipTitle = "Uploaded Data / Données téléversées / Hochgeladene Daten"
        '
        'ToolTip9
        '
        Me.ToolTip9.AutomaticDelay = 1000
        Me.ToolTip9.IsBalloon = True
        Me.ToolTip9.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'FILE_NAME_BOX
        '
        Me.FILE_NAME_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.FILE_NAME_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FILE_NAME_BOX.CausesValidation = False
        Me.FILE_NAME_BOX.Location = New System.Drawing.Point(12, 519)
        Me.FILE_NAME_BOX.Name = "FILE_NAME_BOX"
        Me.FILE_NAME_BOX.ReadOnly = True
        Me.FILE_NAME_BOX.Size = New System.Drawing.Size(441, 13)
        Me.FILE_NAME_BOX.TabIndex = 31
        Me.ToolTip9.SetToolTip(Me.FILE_NAME_BOX, "Name of current raw data file" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nom du fichie" & _
                "r de données brutes actuel" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Name der augenb" & _
                "licklichen Rohdaten-Datei")
        '
        'DO_CAL_100_BOX
        '
        Me.DO_CAL_100_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.DO_CAL_100_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DO_CAL_100_BOX.CausesValidation = False
        Me.DO_CAL_100_BOX.Location = New System.Drawing.Point(125, 75)
        Me.DO_CAL_100_BOX.Name = "DO_CAL_100_BOX"
        Me.DO_CAL_100_BOX.ReadOnly = True
        Me.DO_CAL_100_BOX.Size = New System.Drawing.Size(81, 13)
        Me.DO_CAL_100_BOX.TabIndex = 25
        Me.ToolTip9.SetToolTip(Me.DO_CAL_100_BOX, "Date of last successful calibration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Date du dernie" & _
                "r étalonnage réussi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datum der letzten erfolgr" & _
                "eichen Kalibrierung")
        '
        'DO_ZERO_CAL_BOX
        '
        Me.DO_ZERO_CAL_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.DO_ZERO_CAL_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DO_ZERO_CAL_BOX.CausesValidation = False
        Me.DO_ZERO_CAL_BOX.Location = New System.Drawing.Point(125, 57)
        Me.DO_ZERO_CAL_BOX.Name = "DO_ZERO_CAL_BOX"
        Me.DO_ZERO_CAL_BOX.ReadOnly = True
        Me.DO_ZERO_CAL_BOX.Size = New System.Drawing.Size(81, 13)
        Me.DO_ZERO_CAL_BOX.TabIndex = 24
        Me.ToolTip9.SetToolTip(Me.DO_ZERO_CAL_BOX, "Date of last successful calibration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Date du dernie" & _
                "r étalonnage réussi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datum der letzten erfolgr" & _
                "eichen Kalibrierung")
        '
        'EC_NOTE_BOX
        '
        Me.EC_NOTE_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.EC_NOTE_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EC_NOTE_BOX.CausesValidation = False
        Me.EC_NOTE_BOX.Location = New System.Drawing.Point(125, 75)
        Me.EC_NOTE_BOX.Name = "EC_NOTE_BOX"
        Me.EC_NOTE_BOX.ReadOnly = True
        Me.EC_NOTE_BOX.Size = New System.Drawing.Size(81, 13)
        Me.EC_NOTE_BOX.TabIndex = 33
        Me.ToolTip9.SetToolTip(Me.EC_NOTE_BOX, "Conductivity reading temperature reference details" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Détail" & _
                "s de thermo référence relative à la conductivité" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lei" & _
                "tfähigkeitsmessung Temperatur-Referenzinformationen")
        '
        'EC_CAL_BOX
        '
        Me.EC_CAL_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.EC_CAL_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EC_CAL_BOX.CausesValidation = False
        Me.EC_CAL_BOX.Location = New System.Drawing.Point(125, 56)
        Me.EC_CAL_BOX.Name = "EC_CAL_BOX"
        Me.EC_CAL_BOX.ReadOnly = True
        Me.EC_CAL_BOX.Size = New System.Drawing.Size(81, 13)
        Me.EC_CAL_BOX.TabIndex = 28
        Me.ToolTip9.SetToolTip(Me.EC_CAL_BOX, "Date of last successful calibration" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Date du dernie" & _
                "r étalonnage réussi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Datum der letzten erfolgr" & _
                "eichen Kalibrierung")
        '
        'OSGB_BOX
        '
        Me.OSGB_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.OSGB_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OSGB_BOX.CausesValidation = False
        Me.OSGB_BOX.Location = New System.Drawing.Point(90, 80)
        Me.OSGB_BOX.Name = "OSGB_BOX"
        Me.OSGB_BOX.ReadOnly = True
        Me.OSGB_BOX.Size = New System.Drawing.Size(92, 13)
        Me.OSGB_BOX.TabIndex = 39
        Me.ToolTip9.SetToolTip(Me.OSGB_BOX, "Ordnance Survey Great Britain Grid Reference")
        '
        'DD_DD_BUTTON
        '
        Me.DD_DD_BUTTON.AutoSize = True
        Me.DD_DD_BUTTON.Location = New System.Drawing.Point(121, 127)
        Me.DD_DD_BUTTON.Name = "DD_DD_BUTTON"
        Me.DD_DD_BUTTON.Size = New System.Drawing.Size(84, 17)
        Me.DD_DD_BUTTON.TabIndex = 46
        Me.DD_DD_BUTTON.Text = "DD.DDDDD"
        Me.ToolTip9.SetToolTip(Me.DD_DD_BUTTON, "Display Lat and Lon in Degrees only" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Aff" & _
                "ichage Lat et Long uniquement en degrés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Anze" & _
                "ige von Breiten- und Längengrad nur in Grad")
        Me.DD_DD_BUTTON.UseVisualStyleBackColor = True
        '
        'DD_MM_BUTTON
        '
        Me.DD_MM_BUTTON.AutoSize = True
        Me.DD_MM_BUTTON.Checked = True
        Me.DD_MM_BUTTON.Location = New System.Drawing.Point(11, 127)
        Me.DD_MM_BUTTON.Name = "DD_MM_BUTTON"
        Me.DD_MM_BUTTON.Size = New System.Drawing.Size(101, 17)
        Me.DD_MM_BUTTON.TabIndex = 45
        Me.DD_MM_BUTTON.TabStop = True
        Me.DD_MM_BUTTON.Text = "DD MM.MMMM"
        Me.ToolTip9.SetToolTip(Me.DD_MM_BUTTON, "Display Lat and Lon in Degrees and Minutes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Aff" & _
                "ichage Lat et Long en degrés et minutes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Anzei" & _
                "ge von Breiten- und Längengrad in Grad und Minuten")
        Me.DD_MM_BUTTON.UseVisualStyleBackColor = True
        '
        'UTM_BOX
        '
        Me.UTM_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.UTM_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.UTM_BOX.CausesValidation = False
        Me.UTM_BOX.Location = New System.Drawing.Point(63, 99)
        Me.UTM_BOX.Name = "UTM_BOX"
        Me.UTM_BOX.ReadOnly = True
        Me.UTM_BOX.Size = New System.Drawing.Size(119, 13)
        Me.UTM_BOX.TabIndex = 48
        Me.ToolTip9.SetToolTip(Me.UTM_BOX, "Universal Transverse Mercator Position")
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip2.ToolTipTitle = "Contact us / Nous contacter / Wenden Sie sich an uns"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(479, -2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(218, 131)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        Me.ToolTip2.SetToolTip(Me.PictureBox1, "                                        www.metervendor.example")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BARO_CheckBox)
        Me.GroupBox1.Controls.Add(Me.BARO_BOX)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TEMP_CheckBox)
        Me.GroupBox1.Controls.Add(Me.TEMP_BOX)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.GroupBox1.Location = New System.Drawing.Point(227, 18)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(226, 55)
        Me.GroupBox1.TabIndex = 33
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Environment Sensors"
        '
        'BARO_BOX
        '
        Me.BARO_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.BARO_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BARO_BOX.CausesValidation = False
        Me.BARO_BOX.Location = New System.Drawing.Point(126, 32)
        Me.BARO_BOX.Name = "BARO_BOX"
        Me.BARO_BOX.ReadOnly = True
        Me.BARO_BOX.Size = New System.Drawing.Size(60, 13)
        Me.BARO_BOX.TabIndex = 33
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(84, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "BARO:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TEMP_BOX
        '
        Me.TEMP_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.TEMP_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TEMP_BOX.CausesValidation = False
        Me.TEMP_BOX.Location = New System.Drawing.Point(125, 13)
        Me.TEMP_BOX.Name = "TEMP_BOX"
        Me.TEMP_BOX.ReadOnly = True
        Me.TEMP_BOX.Size = New System.Drawing.Size(62, 13)
        Me.TEMP_BOX.TabIndex = 30
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(84, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(40, 13)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "TEMP:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DOmG_Checkbox)
        Me.GroupBox4.Controls.Add(Me.DOmG_Box)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.DOPC_Checkbox)
        Me.GroupBox4.Controls.Add(Me.DO_CAL_100_BOX)
        Me.GroupBox4.Controls.Add(Me.DO_ZERO_CAL_BOX)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.DOPC_BOX)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Location = New System.Drawing.Point(227, 79)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(226, 94)
        Me.GroupBox4.TabIndex = 36
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "DO Electrode"
        '
        'DOmG_Box
        '
        Me.DOmG_Box.BackColor = System.Drawing.SystemColors.Info
        Me.DOmG_Box.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DOmG_Box.CausesValidation = False
        Me.DOmG_Box.Location = New System.Drawing.Point(126, 37)
        Me.DOmG_Box.Name = "DOmG_Box"
        Me.DOmG_Box.ReadOnly = True
        Me.DOmG_Box.Size = New System.Drawing.Size(62, 13)
        Me.DOmG_Box.TabIndex = 28
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(60, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "DO (mg/L):"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(66, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "100% Cal:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(69, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Zero Cal:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DOPC_BOX
        '
        Me.DOPC_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.DOPC_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DOPC_BOX.CausesValidation = False
        Me.DOPC_BOX.Location = New System.Drawing.Point(125, 16)
        Me.DOPC_BOX.Name = "DOPC_BOX"
        Me.DOPC_BOX.ReadOnly = True
        Me.DOPC_BOX.Size = New System.Drawing.Size(62, 13)
        Me.DOPC_BOX.TabIndex = 21
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(58, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "DO (% Sat):"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.EC_NOTE_BOX)
        Me.GroupBox5.Controls.Add(Me.RES_CheckBox)
        Me.GroupBox5.Controls.Add(Me.RES_BOX)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.EC_CheckBox)
        Me.GroupBox5.Controls.Add(Me.EC_CAL_BOX)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.EC_BOX)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Location = New System.Drawing.Point(227, 179)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(226, 98)
        Me.GroupBox5.TabIndex = 37
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "EC Electrode"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(52, 75)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 13)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "EC Ref Temp:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RES_BOX
        '
        Me.RES_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.RES_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RES_BOX.CausesValidation = False
        Me.RES_BOX.Location = New System.Drawing.Point(104, 37)
        Me.RES_BOX.Name = "RES_BOX"
        Me.RES_BOX.ReadOnly = True
        Me.RES_BOX.Size = New System.Drawing.Size(83, 13)
        Me.RES_BOX.TabIndex = 31
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(73, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "RES:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(99, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 13)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "Cal:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EC_BOX
        '
        Me.EC_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.EC_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EC_BOX.CausesValidation = False
        Me.EC_BOX.Location = New System.Drawing.Point(104, 18)
        Me.EC_BOX.Name = "EC_BOX"
        Me.EC_BOX.ReadOnly = True
        Me.EC_BOX.Size = New System.Drawing.Size(83, 13)
        Me.EC_BOX.TabIndex = 26
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(81, 18)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 13)
        Me.Label17.TabIndex = 25
        Me.Label17.Text = "EC:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.SSG_CheckBox)
        Me.GroupBox6.Controls.Add(Me.SSG_BOX)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.SAL_CheckBox)
        Me.GroupBox6.Controls.Add(Me.SAL_BOX)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.TDS_CheckBox)
        Me.GroupBox6.Controls.Add(Me.TDS_BOX)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Location = New System.Drawing.Point(227, 283)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(226, 73)
        Me.GroupBox6.TabIndex = 38
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Calculated"
        '
        'SSG_BOX
        '
        Me.SSG_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.SSG_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SSG_BOX.CausesValidation = False
        Me.SSG_BOX.Location = New System.Drawing.Point(122, 52)
        Me.SSG_BOX.Name = "SSG_BOX"
        Me.SSG_BOX.ReadOnly = True
        Me.SSG_BOX.Size = New System.Drawing.Size(60, 13)
        Me.SSG_BOX.TabIndex = 33
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(88, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "SSG:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SAL_BOX
        '
        Me.SAL_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.SAL_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SAL_BOX.CausesValidation = False
        Me.SAL_BOX.Location = New System.Drawing.Point(122, 33)
        Me.SAL_BOX.Name = "SAL_BOX"
        Me.SAL_BOX.ReadOnly = True
        Me.SAL_BOX.Size = New System.Drawing.Size(60, 13)
        Me.SAL_BOX.TabIndex = 30
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(89, 33)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 13)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "SAL:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TDS_BOX
        '
        Me.TDS_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.TDS_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TDS_BOX.CausesValidation = False
        Me.TDS_BOX.Location = New System.Drawing.Point(90, 14)
        Me.TDS_BOX.Name = "TDS_BOX"
        Me.TDS_BOX.ReadOnly = True
        Me.TDS_BOX.Size = New System.Drawing.Size(92, 13)
        Me.TDS_BOX.TabIndex = 27
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(54, 14)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 13)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "TDS:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.UTM_CheckBox)
        Me.GroupBox7.Controls.Add(Me.UTM_BOX)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.DD_DD_BUTTON)
        Me.GroupBox7.Controls.Add(Me.OSGB_CheckBox)
        Me.GroupBox7.Controls.Add(Me.DD_MM_BUTTON)
        Me.GroupBox7.Controls.Add(Me.OSGB_BOX)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.ALT_CheckBox)
        Me.GroupBox7.Controls.Add(Me.ALT_BOX)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.LON_CheckBox)
        Me.GroupBox7.Controls.Add(Me.LON_BOX)
        Me.GroupBox7.Controls.Add(Me.Label19)
        Me.GroupBox7.Controls.Add(Me.LAT_CheckBox)
        Me.GroupBox7.Controls.Add(Me.LAT_BOX)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Location = New System.Drawing.Point(227, 362)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(226, 151)
        Me.GroupBox7.TabIndex = 39
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "GPS"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "UTM :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 80)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 13)
        Me.Label22.TabIndex = 38
        Me.Label22.Text = "OS GRID REF:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ALT_BOX
        '
        Me.ALT_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.ALT_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ALT_BOX.CausesValidation = False
        Me.ALT_BOX.Location = New System.Drawing.Point(90, 61)
        Me.ALT_BOX.Name = "ALT_BOX"
        Me.ALT_BOX.ReadOnly = True
        Me.ALT_BOX.Size = New System.Drawing.Size(92, 13)
        Me.ALT_BOX.TabIndex = 36
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(23, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(63, 13)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "ALTITUDE:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LON_BOX
        '
        Me.LON_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.LON_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LON_BOX.CausesValidation = False
        Me.LON_BOX.Location = New System.Drawing.Point(91, 42)
        Me.LON_BOX.Name = "LON_BOX"
        Me.LON_BOX.ReadOnly = True
        Me.LON_BOX.Size = New System.Drawing.Size(91, 13)
        Me.LON_BOX.TabIndex = 33
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 13)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "LONGITUDE:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LAT_BOX
        '
        Me.LAT_BOX.BackColor = System.Drawing.SystemColors.Info
        Me.LAT_BOX.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LAT_BOX.CausesValidation = False
        Me.LAT_BOX.Location = New System.Drawing.Point(91, 23)
        Me.LAT_BOX.Name = "LAT_BOX"
        Me.LAT_BOX.ReadOnly = True
        Me.LAT_BOX.Size = New System.Drawing.Size(91, 13)
        Me.LAT_BOX.TabIndex = 30
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(24, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(63, 13)
        Me.Label24.TabIndex = 29
        Me.Label24.Text = "LATITUDE:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(27, 185)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(137, 24)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 41
        Me.ProgressBar1.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(27, 118)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(137, 61)
        Me.TextBox1.TabIndex = 43
        Me.TextBox1.Text = "Uploading xxxx of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " YYYY Records"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox1.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Silver
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.TextBox1)
        Me.GroupBox8.Controls.Add(Me.ProgressBar1)
        Me.GroupBox8.Controls.Add(Me.CheckedListBox1)
        Me.GroupBox8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox8.Location = New System.Drawing.Point(12, 41)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(201, 472)
        Me.GroupBox8.TabIndex = 44
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Uploaded Data"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(24, 13)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(123, 13)
        Me.Label29.TabIndex = 44
        Me.Label29.Text = "Tag         Date        Time"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(709, 544)
        Me.Controls.Add(Me.GroupBox9)
        Me.Controls.Add(Me.French_Button)
        Me.Controls.Add(Me.German_Button)
        Me.Controls.Add(Me.English_Button)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.FILE_NAME_BOX)
        Me.Controls.Add(Me.CheckAllBox)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.OPEN_FILE)
        Me.Controls.Add(Me.SAVE_AS_TEXT)
        Me.Controls.Add(Me.SAVE_RAW_DATA)
        Me.Controls.Add(Me.SAVE_EXCEL)
        Me.Controls.Add(Me.SAVE_GOOGLE)
        Me.Controls.Add(Me.UPLOAD)
        Me.Controls.Add(Me.GroupBox8)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "OxiLink - DO Meter Utility V 1.02"
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
