<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
    'Do not modify the form using the code editor.  It is very
    'easy to unintentionally modify it using this code.
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sqlDocuPro = New ZENRATOR.Controls.SQLConnectInfo()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.sqliDoc = New ZENRATOR.Controls.SQLConnectInfo()
        Me.btnSync = New System.Windows.Forms.Button()
        Me.txtThumbPath = New System.Windows.Forms.TextBox()
        Me.btnBrowseThumbPath = New System.Windows.Forms.Button()
        Me.dlgFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkCreateThumbs = New System.Windows.Forms.CheckBox()
        Me.SelectedSections = New System.Windows.Forms.CheckedListBox()
        Me.progSync = New System.Windows.Forms.ProgressBar()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tabDirectSync = New System.Windows.Forms.TabPage()
        Me.SyncHistoricIndexButton = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.radFilterNone = New System.Windows.Forms.RadioButton()
        Me.radFilterFlaggedValidated = New System.Windows.Forms.RadioButton()
        Me.radFilterFlagged = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtSyncSet = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.radSyncSinceLast = New System.Windows.Forms.RadioButton()
        Me.radSyncAll = New System.Windows.Forms.RadioButton()
        Me.tabExport = New System.Windows.Forms.TabPage()
        Me.ExportHistoricIndexButton = New System.Windows.Forms.Button()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.radExportFilterNone = New System.Windows.Forms.RadioButton()
        Me.radExportFilterFlaggedValidated = New System.Windows.Forms.RadioButton()
        Me.radExportFilterFlagged = New System.Windows.Forms.RadioButton()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtExportSet = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.radExportSinceLast = New System.Windows.Forms.RadioButton()
        Me.radExportAll = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtExportPath = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnExportPath = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.sqlExportDocuPro = New ZENRATOR.Controls.SQLConnectInfo()
        Me.tabImport = New System.Windows.Forms.TabPage()
        Me.ImportHistoricIndexButton = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxCreateImageRecordsWhenImageDoesntExist = New System.Windows.Forms.CheckBox()
        Me.txtImportThumbPath = New System.Windows.Forms.TextBox()
        Me.txtImportPath = New System.Windows.Forms.TextBox()
        Me.txtImagePath = New System.Windows.Forms.TextBox()
        Me.btnImportThumbPath = New System.Windows.Forms.Button()
        Me.chkFileCreateThumbs = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnImportPath = New System.Windows.Forms.Button()
        Me.btnImagePath = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.sqlImportiDoc = New ZENRATOR.Controls.SQLConnectInfo()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tabDirectSync.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tabExport.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.tabImport.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 46)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblVersion)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(599, 71)
        Me.Panel1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(84, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(269, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Synchronize iDoc data with Document Pro"
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.Location = New System.Drawing.Point(454, 35)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(129, 14)
        Me.lblVersion.TabIndex = 2
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(83, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "iDoc Sync"
        '
        'sqlDocuPro
        '
        Me.sqlDocuPro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sqlDocuPro.AutoCompleteEnabled = False
        Me.sqlDocuPro.DatabaseName = Nothing
        Me.sqlDocuPro.Location = New System.Drawing.Point(14, 23)
        Me.sqlDocuPro.Name = "sqlDocuPro"
        Me.sqlDocuPro.ServerName = Nothing
        Me.sqlDocuPro.Size = New System.Drawing.Size(244, 60)
        Me.sqlDocuPro.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.sqlDocuPro)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 91)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Document Pro Database"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.sqliDoc)
        Me.GroupBox2.Location = New System.Drawing.Point(284, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 91)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "iDoc Database"
        '
        'sqliDoc
        '
        Me.sqliDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sqliDoc.AutoCompleteEnabled = False
        Me.sqliDoc.DatabaseName = Nothing
        Me.sqliDoc.Location = New System.Drawing.Point(14, 23)
        Me.sqliDoc.Name = "sqliDoc"
        Me.sqliDoc.ServerName = Nothing
        Me.sqliDoc.Size = New System.Drawing.Size(244, 60)
        Me.sqliDoc.TabIndex = 0
        '
        'btnSync
        '
        Me.btnSync.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSync.Location = New System.Drawing.Point(512, 511)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Size = New System.Drawing.Size(75, 23)
        Me.btnSync.TabIndex = 4
        Me.btnSync.Text = "Sync"
        Me.btnSync.UseVisualStyleBackColor = True
        '
        'txtThumbPath
        '
        Me.txtThumbPath.Location = New System.Drawing.Point(14, 44)
        Me.txtThumbPath.Name = "txtThumbPath"
        Me.txtThumbPath.Size = New System.Drawing.Size(217, 20)
        Me.txtThumbPath.TabIndex = 1
        '
        'btnBrowseThumbPath
        '
        Me.btnBrowseThumbPath.Location = New System.Drawing.Point(233, 43)
        Me.btnBrowseThumbPath.Name = "btnBrowseThumbPath"
        Me.btnBrowseThumbPath.Size = New System.Drawing.Size(25, 22)
        Me.btnBrowseThumbPath.TabIndex = 2
        Me.btnBrowseThumbPath.Text = "..."
        Me.btnBrowseThumbPath.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkCreateThumbs)
        Me.GroupBox3.Controls.Add(Me.txtThumbPath)
        Me.GroupBox3.Controls.Add(Me.btnBrowseThumbPath)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 215)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(272, 119)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Options"
        '
        'chkCreateThumbs
        '
        Me.chkCreateThumbs.AutoSize = True
        Me.chkCreateThumbs.Location = New System.Drawing.Point(14, 25)
        Me.chkCreateThumbs.Name = "chkCreateThumbs"
        Me.chkCreateThumbs.Size = New System.Drawing.Size(124, 17)
        Me.chkCreateThumbs.TabIndex = 0
        Me.chkCreateThumbs.Text = "Create thumbnails in:"
        Me.chkCreateThumbs.UseVisualStyleBackColor = True
        '
        'SelectedSections
        '
        Me.SelectedSections.CheckOnClick = True
        Me.SelectedSections.FormattingEnabled = True
        Me.SelectedSections.Location = New System.Drawing.Point(14, 25)
        Me.SelectedSections.Name = "SelectedSections"
        Me.SelectedSections.Size = New System.Drawing.Size(244, 109)
        Me.SelectedSections.TabIndex = 0
        '
        'progSync
        '
        Me.progSync.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progSync.Location = New System.Drawing.Point(12, 511)
        Me.progSync.Name = "progSync"
        Me.progSync.Size = New System.Drawing.Size(494, 23)
        Me.progSync.TabIndex = 3
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(12, 495)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(47, 13)
        Me.lblStatus.TabIndex = 2
        Me.lblStatus.Text = "Ready..."
        '
        'tabMain
        '
        Me.tabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabMain.Controls.Add(Me.tabDirectSync)
        Me.tabMain.Controls.Add(Me.tabExport)
        Me.tabMain.Controls.Add(Me.tabImport)
        Me.tabMain.Location = New System.Drawing.Point(12, 84)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(575, 399)
        Me.tabMain.TabIndex = 1
        '
        'tabDirectSync
        '
        Me.tabDirectSync.Controls.Add(Me.SyncHistoricIndexButton)
        Me.tabDirectSync.Controls.Add(Me.GroupBox10)
        Me.tabDirectSync.Controls.Add(Me.GroupBox9)
        Me.tabDirectSync.Controls.Add(Me.GroupBox8)
        Me.tabDirectSync.Controls.Add(Me.GroupBox1)
        Me.tabDirectSync.Controls.Add(Me.GroupBox2)
        Me.tabDirectSync.Controls.Add(Me.GroupBox3)
        Me.tabDirectSync.Location = New System.Drawing.Point(4, 22)
        Me.tabDirectSync.Name = "tabDirectSync"
        Me.tabDirectSync.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDirectSync.Size = New System.Drawing.Size(567, 373)
        Me.tabDirectSync.TabIndex = 0
        Me.tabDirectSync.Text = "DirectSync"
        Me.tabDirectSync.UseVisualStyleBackColor = True
        '
        'SyncHistoricIndexButton
        '
        Me.SyncHistoricIndexButton.Location = New System.Drawing.Point(6, 340)
        Me.SyncHistoricIndexButton.Name = "SyncHistoricIndexButton"
        Me.SyncHistoricIndexButton.Size = New System.Drawing.Size(138, 27)
        Me.SyncHistoricIndexButton.TabIndex = 6
        Me.SyncHistoricIndexButton.Text = "Sync Historical Index"
        Me.SyncHistoricIndexButton.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.SelectedSections)
        Me.GroupBox10.Location = New System.Drawing.Point(284, 215)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(272, 152)
        Me.GroupBox10.TabIndex = 5
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Sections"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.radFilterNone)
        Me.GroupBox9.Controls.Add(Me.radFilterFlaggedValidated)
        Me.GroupBox9.Controls.Add(Me.radFilterFlagged)
        Me.GroupBox9.Location = New System.Drawing.Point(284, 103)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(272, 106)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Filter Type"
        '
        'radFilterNone
        '
        Me.radFilterNone.AutoSize = True
        Me.radFilterNone.Location = New System.Drawing.Point(14, 69)
        Me.radFilterNone.Name = "radFilterNone"
        Me.radFilterNone.Size = New System.Drawing.Size(105, 17)
        Me.radFilterNone.TabIndex = 2
        Me.radFilterNone.Text = "No filter (archive)"
        Me.radFilterNone.UseVisualStyleBackColor = True
        '
        'radFilterFlaggedValidated
        '
        Me.radFilterFlaggedValidated.AutoSize = True
        Me.radFilterFlaggedValidated.Location = New System.Drawing.Point(14, 46)
        Me.radFilterFlaggedValidated.Name = "radFilterFlaggedValidated"
        Me.radFilterFlaggedValidated.Size = New System.Drawing.Size(190, 17)
        Me.radFilterFlaggedValidated.TabIndex = 1
        Me.radFilterFlaggedValidated.Text = "Flagged for iDoc export && validated"
        Me.radFilterFlaggedValidated.UseVisualStyleBackColor = True
        '
        'radFilterFlagged
        '
        Me.radFilterFlagged.AutoSize = True
        Me.radFilterFlagged.Checked = True
        Me.radFilterFlagged.Location = New System.Drawing.Point(14, 23)
        Me.radFilterFlagged.Name = "radFilterFlagged"
        Me.radFilterFlagged.Size = New System.Drawing.Size(135, 17)
        Me.radFilterFlagged.TabIndex = 0
        Me.radFilterFlagged.TabStop = True
        Me.radFilterFlagged.Text = "Flagged for iDoc export"
        Me.radFilterFlagged.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtSyncSet)
        Me.GroupBox8.Controls.Add(Me.Label7)
        Me.GroupBox8.Controls.Add(Me.radSyncSinceLast)
        Me.GroupBox8.Controls.Add(Me.radSyncAll)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 103)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(272, 106)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Sync Documents"
        '
        'txtSyncSet
        '
        Me.txtSyncSet.Location = New System.Drawing.Point(97, 66)
        Me.txtSyncSet.Name = "txtSyncSet"
        Me.txtSyncSet.Size = New System.Drawing.Size(95, 20)
        Me.txtSyncSet.TabIndex = 3
        Me.txtSyncSet.Text = "idoc"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Sync Set:"
        '
        'radSyncSinceLast
        '
        Me.radSyncSinceLast.AutoSize = True
        Me.radSyncSinceLast.Checked = True
        Me.radSyncSinceLast.Location = New System.Drawing.Point(14, 46)
        Me.radSyncSinceLast.Name = "radSyncSinceLast"
        Me.radSyncSinceLast.Size = New System.Drawing.Size(178, 17)
        Me.radSyncSinceLast.TabIndex = 1
        Me.radSyncSinceLast.TabStop = True
        Me.radSyncSinceLast.Text = "Created/modified since last sync"
        Me.radSyncSinceLast.UseVisualStyleBackColor = True
        '
        'radSyncAll
        '
        Me.radSyncAll.AutoSize = True
        Me.radSyncAll.Location = New System.Drawing.Point(14, 23)
        Me.radSyncAll.Name = "radSyncAll"
        Me.radSyncAll.Size = New System.Drawing.Size(36, 17)
        Me.radSyncAll.TabIndex = 0
        Me.radSyncAll.Text = "All"
        Me.radSyncAll.UseVisualStyleBackColor = True
        '
        'tabExport
        '
        Me.tabExport.Controls.Add(Me.ExportHistoricIndexButton)
        Me.tabExport.Controls.Add(Me.GroupBox11)
        Me.tabExport.Controls.Add(Me.GroupBox12)
        Me.tabExport.Controls.Add(Me.GroupBox5)
        Me.tabExport.Controls.Add(Me.GroupBox4)
        Me.tabExport.Location = New System.Drawing.Point(4, 22)
        Me.tabExport.Name = "tabExport"
        Me.tabExport.Padding = New System.Windows.Forms.Padding(3)
        Me.tabExport.Size = New System.Drawing.Size(567, 373)
        Me.tabExport.TabIndex = 1
        Me.tabExport.Text = "FileSync Export"
        Me.tabExport.UseVisualStyleBackColor = True
        '
        'ExportHistoricIndexButton
        '
        Me.ExportHistoricIndexButton.Location = New System.Drawing.Point(6, 340)
        Me.ExportHistoricIndexButton.Name = "ExportHistoricIndexButton"
        Me.ExportHistoricIndexButton.Size = New System.Drawing.Size(138, 27)
        Me.ExportHistoricIndexButton.TabIndex = 4
        Me.ExportHistoricIndexButton.Text = "Export Historical Index"
        Me.ExportHistoricIndexButton.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.radExportFilterNone)
        Me.GroupBox11.Controls.Add(Me.radExportFilterFlaggedValidated)
        Me.GroupBox11.Controls.Add(Me.radExportFilterFlagged)
        Me.GroupBox11.Location = New System.Drawing.Point(284, 103)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(272, 106)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Filter Type"
        '
        'radExportFilterNone
        '
        Me.radExportFilterNone.AutoSize = True
        Me.radExportFilterNone.Location = New System.Drawing.Point(14, 69)
        Me.radExportFilterNone.Name = "radExportFilterNone"
        Me.radExportFilterNone.Size = New System.Drawing.Size(105, 17)
        Me.radExportFilterNone.TabIndex = 2
        Me.radExportFilterNone.Text = "No filter (archive)"
        Me.radExportFilterNone.UseVisualStyleBackColor = True
        '
        'radExportFilterFlaggedValidated
        '
        Me.radExportFilterFlaggedValidated.AutoSize = True
        Me.radExportFilterFlaggedValidated.Location = New System.Drawing.Point(14, 46)
        Me.radExportFilterFlaggedValidated.Name = "radExportFilterFlaggedValidated"
        Me.radExportFilterFlaggedValidated.Size = New System.Drawing.Size(190, 17)
        Me.radExportFilterFlaggedValidated.TabIndex = 1
        Me.radExportFilterFlaggedValidated.Text = "Flagged for iDoc export && validated"
        Me.radExportFilterFlaggedValidated.UseVisualStyleBackColor = True
        '
        'radExportFilterFlagged
        '
        Me.radExportFilterFlagged.AutoSize = True
        Me.radExportFilterFlagged.Checked = True
        Me.radExportFilterFlagged.Location = New System.Drawing.Point(14, 23)
        Me.radExportFilterFlagged.Name = "radExportFilterFlagged"
        Me.radExportFilterFlagged.Size = New System.Drawing.Size(135, 17)
        Me.radExportFilterFlagged.TabIndex = 0
        Me.radExportFilterFlagged.TabStop = True
        Me.radExportFilterFlagged.Text = "Flagged for iDoc export"
        Me.radExportFilterFlagged.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.txtExportSet)
        Me.GroupBox12.Controls.Add(Me.Label6)
        Me.GroupBox12.Controls.Add(Me.radExportSinceLast)
        Me.GroupBox12.Controls.Add(Me.radExportAll)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 103)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(272, 106)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Sync Documents"
        '
        'txtExportSet
        '
        Me.txtExportSet.Location = New System.Drawing.Point(97, 66)
        Me.txtExportSet.Name = "txtExportSet"
        Me.txtExportSet.Size = New System.Drawing.Size(95, 20)
        Me.txtExportSet.TabIndex = 3
        Me.txtExportSet.Text = "idoc"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(38, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Sync Set:"
        '
        'radExportSinceLast
        '
        Me.radExportSinceLast.AutoSize = True
        Me.radExportSinceLast.Checked = True
        Me.radExportSinceLast.Location = New System.Drawing.Point(14, 46)
        Me.radExportSinceLast.Name = "radExportSinceLast"
        Me.radExportSinceLast.Size = New System.Drawing.Size(178, 17)
        Me.radExportSinceLast.TabIndex = 1
        Me.radExportSinceLast.TabStop = True
        Me.radExportSinceLast.Text = "Created/modified since last sync"
        Me.radExportSinceLast.UseVisualStyleBackColor = True
        '
        'radExportAll
        '
        Me.radExportAll.AutoSize = True
        Me.radExportAll.Location = New System.Drawing.Point(14, 23)
        Me.radExportAll.Name = "radExportAll"
        Me.radExportAll.Size = New System.Drawing.Size(36, 17)
        Me.radExportAll.TabIndex = 0
        Me.radExportAll.Text = "All"
        Me.radExportAll.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtExportPath)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.btnExportPath)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 215)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(550, 77)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Options"
        '
        'txtExportPath
        '
        Me.txtExportPath.Location = New System.Drawing.Point(14, 36)
        Me.txtExportPath.Name = "txtExportPath"
        Me.txtExportPath.Size = New System.Drawing.Size(288, 20)
        Me.txtExportPath.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Export To:"
        '
        'btnExportPath
        '
        Me.btnExportPath.Location = New System.Drawing.Point(302, 35)
        Me.btnExportPath.Name = "btnExportPath"
        Me.btnExportPath.Size = New System.Drawing.Size(25, 22)
        Me.btnExportPath.TabIndex = 2
        Me.btnExportPath.Text = "..."
        Me.btnExportPath.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.sqlExportDocuPro)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(550, 91)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Document Pro Database"
        '
        'sqlExportDocuPro
        '
        Me.sqlExportDocuPro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sqlExportDocuPro.AutoCompleteEnabled = False
        Me.sqlExportDocuPro.DatabaseName = Nothing
        Me.sqlExportDocuPro.Location = New System.Drawing.Point(14, 23)
        Me.sqlExportDocuPro.Name = "sqlExportDocuPro"
        Me.sqlExportDocuPro.ServerName = Nothing
        Me.sqlExportDocuPro.Size = New System.Drawing.Size(522, 60)
        Me.sqlExportDocuPro.TabIndex = 0
        '
        'tabImport
        '
        Me.tabImport.Controls.Add(Me.ImportHistoricIndexButton)
        Me.tabImport.Controls.Add(Me.GroupBox7)
        Me.tabImport.Controls.Add(Me.GroupBox6)
        Me.tabImport.Location = New System.Drawing.Point(4, 22)
        Me.tabImport.Name = "tabImport"
        Me.tabImport.Size = New System.Drawing.Size(567, 373)
        Me.tabImport.TabIndex = 2
        Me.tabImport.Text = "FileSync Import"
        Me.tabImport.UseVisualStyleBackColor = True
        '
        'ImportHistoricIndexButton
        '
        Me.ImportHistoricIndexButton.Location = New System.Drawing.Point(6, 340)
        Me.ImportHistoricIndexButton.Name = "ImportHistoricIndexButton"
        Me.ImportHistoricIndexButton.Size = New System.Drawing.Size(138, 27)
        Me.ImportHistoricIndexButton.TabIndex = 1
        Me.ImportHistoricIndexButton.Text = "Import Historical Index"
        Me.ImportHistoricIndexButton.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CheckBoxCreateImageRecordsWhenImageDoesntExist)
        Me.GroupBox7.Controls.Add(Me.txtImportThumbPath)
        Me.GroupBox7.Controls.Add(Me.txtImportPath)
        Me.GroupBox7.Controls.Add(Me.txtImagePath)
        Me.GroupBox7.Controls.Add(Me.btnImportThumbPath)
        Me.GroupBox7.Controls.Add(Me.chkFileCreateThumbs)
        Me.GroupBox7.Controls.Add(Me.Label5)
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.btnImportPath)
        Me.GroupBox7.Controls.Add(Me.btnImagePath)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 103)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(550, 183)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Options"
        '
        'CheckBoxCreateImageRecordsWhenImageDoesntExist
        '
        Me.CheckBoxCreateImageRecordsWhenImageDoesntExist.AutoSize = True
        Me.CheckBoxCreateImageRecordsWhenImageDoesntExist.Location = New System.Drawing.Point(14, 157)
        Me.CheckBoxCreateImageRecordsWhenImageDoesntExist.Name = "CheckBoxCreateImageRecordsWhenImageDoesntExist"
        Me.CheckBoxCreateImageRecordsWhenImageDoesntExist.Size = New System.Drawing.Size(267, 17)
        Me.CheckBoxCreateImageRecordsWhenImageDoesntExist.TabIndex = 4
        Me.CheckBoxCreateImageRecordsWhenImageDoesntExist.Text = "Create image records when no matching .TIF exists"
        Me.CheckBoxCreateImageRecordsWhenImageDoesntExist.UseVisualStyleBackColor = True
        '
        'txtImportThumbPath
        '
        Me.txtImportThumbPath.Location = New System.Drawing.Point(14, 128)
        Me.txtImportThumbPath.Name = "txtImportThumbPath"
        Me.txtImportThumbPath.Size = New System.Drawing.Size(288, 20)
        Me.txtImportThumbPath.TabIndex = 3
        '
        'txtImportPath
        '
        Me.txtImportPath.Location = New System.Drawing.Point(14, 36)
        Me.txtImportPath.Name = "txtImportPath"
        Me.txtImportPath.Size = New System.Drawing.Size(288, 20)
        Me.txtImportPath.TabIndex = 0
        '
        'txtImagePath
        '
        Me.txtImagePath.Location = New System.Drawing.Point(14, 79)
        Me.txtImagePath.Name = "txtImagePath"
        Me.txtImagePath.Size = New System.Drawing.Size(288, 20)
        Me.txtImagePath.TabIndex = 1
        '
        'btnImportThumbPath
        '
        Me.btnImportThumbPath.Location = New System.Drawing.Point(302, 127)
        Me.btnImportThumbPath.Name = "btnImportThumbPath"
        Me.btnImportThumbPath.Size = New System.Drawing.Size(25, 22)
        Me.btnImportThumbPath.TabIndex = 8
        Me.btnImportThumbPath.Text = "..."
        Me.btnImportThumbPath.UseVisualStyleBackColor = True
        '
        'chkFileCreateThumbs
        '
        Me.chkFileCreateThumbs.AutoSize = True
        Me.chkFileCreateThumbs.Location = New System.Drawing.Point(14, 109)
        Me.chkFileCreateThumbs.Name = "chkFileCreateThumbs"
        Me.chkFileCreateThumbs.Size = New System.Drawing.Size(124, 17)
        Me.chkFileCreateThumbs.TabIndex = 2
        Me.chkFileCreateThumbs.Text = "Create thumbnails in:"
        Me.chkFileCreateThumbs.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "iDoc Image Path:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Import From:"
        '
        'btnImportPath
        '
        Me.btnImportPath.Location = New System.Drawing.Point(302, 35)
        Me.btnImportPath.Name = "btnImportPath"
        Me.btnImportPath.Size = New System.Drawing.Size(25, 22)
        Me.btnImportPath.TabIndex = 2
        Me.btnImportPath.Text = "..."
        Me.btnImportPath.UseVisualStyleBackColor = True
        '
        'btnImagePath
        '
        Me.btnImagePath.Location = New System.Drawing.Point(302, 78)
        Me.btnImagePath.Name = "btnImagePath"
        Me.btnImagePath.Size = New System.Drawing.Size(25, 22)
        Me.btnImagePath.TabIndex = 5
        Me.btnImagePath.Text = "..."
        Me.btnImagePath.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.sqlImportiDoc)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(550, 91)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "iDoc Database"
        '
        'sqlImportiDoc
        '
        Me.sqlImportiDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sqlImportiDoc.AutoCompleteEnabled = False
        Me.sqlImportiDoc.DatabaseName = Nothing
        Me.sqlImportiDoc.Location = New System.Drawing.Point(14, 23)
        Me.sqlImportiDoc.Name = "sqlImportiDoc"
        Me.sqlImportiDoc.ServerName = Nothing
        Me.sqlImportiDoc.Size = New System.Drawing.Size(522, 60)
        Me.sqlImportiDoc.TabIndex = 0
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 546)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.progSync)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnSync)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "iDoc Sync"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.tabMain.ResumeLayout(False)
        Me.tabDirectSync.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.tabExport.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.tabImport.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents sqlDocuPro As ZENRATOR.Controls.SQLConnectInfo
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents sqliDoc As ZENRATOR.Controls.SQLConnectInfo
    Friend WithEvents btnSync As System.Windows.Forms.Button
    Friend WithEvents txtThumbPath As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowseThumbPath As System.Windows.Forms.Button
    Friend WithEvents dlgFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents progSync As System.Windows.Forms.ProgressBar
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents chkCreateThumbs As System.Windows.Forms.CheckBox
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tabDirectSync As System.Windows.Forms.TabPage
    Friend WithEvents tabExport As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtExportPath As System.Windows.Forms.TextBox
    Friend WithEvents btnExportPath As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents sqlExportDocuPro As ZENRATOR.Controls.SQLConnectInfo
    Friend WithEvents tabImport As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents sqlImportiDoc As ZENRATOR.Controls.SQLConnectInfo
    Friend WithEvents txtImportPath As System.Windows.Forms.TextBox
    Friend WithEvents btnImportPath As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtImagePath As System.Windows.Forms.TextBox
    Friend WithEvents btnImagePath As System.Windows.Forms.Button
    Friend WithEvents txtImportThumbPath As System.Windows.Forms.TextBox
    Friend WithEvents btnImportThumbPath As System.Windows.Forms.Button
    Friend WithEvents chkFileCreateThumbs As System.Windows.Forms.CheckBox
    Friend WithEvents SelectedSections As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents radFilterFlagged As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSyncSet As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents radSyncSinceLast As System.Windows.Forms.RadioButton
    Friend WithEvents radSyncAll As System.Windows.Forms.RadioButton
    Friend WithEvents radFilterNone As System.Windows.Forms.RadioButton
    Friend WithEvents radFilterFlaggedValidated As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents radExportFilterNone As System.Windows.Forms.RadioButton
    Friend WithEvents radExportFilterFlaggedValidated As System.Windows.Forms.RadioButton
    Friend WithEvents radExportFilterFlagged As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents txtExportSet As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents radExportSinceLast As System.Windows.Forms.RadioButton
    Friend WithEvents radExportAll As System.Windows.Forms.RadioButton
    Friend WithEvents SyncHistoricIndexButton As Button
    Friend WithEvents ExportHistoricIndexButton As Button
    Friend WithEvents ImportHistoricIndexButton As Button
    Friend WithEvents CheckBoxCreateImageRecordsWhenImageDoesntExist As System.Windows.Forms.CheckBox
End Class
