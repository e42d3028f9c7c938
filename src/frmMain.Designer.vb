<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenFileAdif = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.ssMain = New System.Windows.Forms.StatusStrip()
        Me.ssLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.grpFilter = New System.Windows.Forms.GroupBox()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.txtFilterApply = New System.Windows.Forms.TextBox()
        Me.cboValue = New System.Windows.Forms.ComboBox()
        Me.cboOperators = New System.Windows.Forms.ComboBox()
        Me.cboFields = New System.Windows.Forms.ComboBox()
        Me.lblOperators = New System.Windows.Forms.Label()
        Me.lblItems = New System.Windows.Forms.Label()
        Me.lblFields = New System.Windows.Forms.Label()
        Me.lblfiltersApplied = New System.Windows.Forms.Label()
        Me.txtTotQso = New System.Windows.Forms.TextBox()
        Me.lblGridQso = New System.Windows.Forms.Label()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCall = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLocator = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCountry = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDxcc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colState = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCnty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtGridQso = New System.Windows.Forms.TextBox()
        Me.lblQsoTotal = New System.Windows.Forms.Label()
        Me.MainMenu.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.grpFilter.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCreate
        '
        Me.btnCreate.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCreate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCreate.Location = New System.Drawing.Point(752, 400)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(106, 28)
        Me.btnCreate.TabIndex = 0
        Me.btnCreate.Text = "&Create KML"
        Me.btnCreate.UseVisualStyleBackColor = True
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuHelp})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(870, 24)
        Me.MainMenu.TabIndex = 12
        Me.MainMenu.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenFileAdif, Me.mnuSetup, Me.ToolStripSeparator1, Me.mnuExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuOpenFileAdif
        '
        Me.mnuOpenFileAdif.Name = "mnuOpenFileAdif"
        Me.mnuOpenFileAdif.Size = New System.Drawing.Size(158, 22)
        Me.mnuOpenFileAdif.Text = "&Open File Adif..."
        '
        'mnuSetup
        '
        Me.mnuSetup.Name = "mnuSetup"
        Me.mnuSetup.Size = New System.Drawing.Size(158, 22)
        Me.mnuSetup.Text = "&Setup"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(155, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(158, 22)
        Me.mnuExit.Text = "&Exit"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(24, 20)
        Me.mnuHelp.Text = "?"
        '
        'mnuAbout
        '
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(152, 22)
        Me.mnuAbout.Text = "&About..."
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssLabel})
        Me.ssMain.Location = New System.Drawing.Point(0, 442)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(870, 22)
        Me.ssMain.TabIndex = 15
        Me.ssMain.Text = "StatusStrip1"
        '
        'ssLabel
        '
        Me.ssLabel.Name = "ssLabel"
        Me.ssLabel.Size = New System.Drawing.Size(48, 17)
        Me.ssLabel.Text = "Ready..."
        '
        'grpFilter
        '
        Me.grpFilter.Controls.Add(Me.btnFilter)
        Me.grpFilter.Controls.Add(Me.txtFilterApply)
        Me.grpFilter.Controls.Add(Me.cboValue)
        Me.grpFilter.Controls.Add(Me.cboOperators)
        Me.grpFilter.Controls.Add(Me.cboFields)
        Me.grpFilter.Controls.Add(Me.lblOperators)
        Me.grpFilter.Controls.Add(Me.lblItems)
        Me.grpFilter.Controls.Add(Me.lblFields)
        Me.grpFilter.Controls.Add(Me.lblfiltersApplied)
        Me.grpFilter.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFilter.Location = New System.Drawing.Point(12, 27)
        Me.grpFilter.Name = "grpFilter"
        Me.grpFilter.Size = New System.Drawing.Size(586, 138)
        Me.grpFilter.TabIndex = 24
        Me.grpFilter.TabStop = False
        Me.grpFilter.Text = "Filters"
        '
        'btnFilter
        '
        Me.btnFilter.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnFilter.Location = New System.Drawing.Point(492, 97)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(75, 28)
        Me.btnFilter.TabIndex = 48
        Me.btnFilter.Text = "&Filter"
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'txtFilterApply
        '
        Me.txtFilterApply.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFilterApply.Location = New System.Drawing.Point(17, 41)
        Me.txtFilterApply.Name = "txtFilterApply"
        Me.txtFilterApply.Size = New System.Drawing.Size(550, 26)
        Me.txtFilterApply.TabIndex = 47
        '
        'cboValue
        '
        Me.cboValue.FormattingEnabled = True
        Me.cboValue.Items.AddRange(New Object() {"Band", "Callsign", "Country", "County", "Date", "Dxcc", "Latitude", "Locator", "Longitude", "Mode", "State"})
        Me.cboValue.Location = New System.Drawing.Point(271, 99)
        Me.cboValue.Name = "cboValue"
        Me.cboValue.Size = New System.Drawing.Size(215, 27)
        Me.cboValue.Sorted = True
        Me.cboValue.TabIndex = 46
        '
        'cboOperators
        '
        Me.cboOperators.FormattingEnabled = True
        Me.cboOperators.Location = New System.Drawing.Point(144, 99)
        Me.cboOperators.Name = "cboOperators"
        Me.cboOperators.Size = New System.Drawing.Size(121, 27)
        Me.cboOperators.TabIndex = 45
        '
        'cboFields
        '
        Me.cboFields.FormattingEnabled = True
        Me.cboFields.Location = New System.Drawing.Point(17, 99)
        Me.cboFields.Name = "cboFields"
        Me.cboFields.Size = New System.Drawing.Size(121, 27)
        Me.cboFields.TabIndex = 44
        '
        'lblOperators
        '
        Me.lblOperators.AutoSize = True
        Me.lblOperators.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOperators.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblOperators.Location = New System.Drawing.Point(141, 80)
        Me.lblOperators.Name = "lblOperators"
        Me.lblOperators.Size = New System.Drawing.Size(61, 16)
        Me.lblOperators.TabIndex = 33
        Me.lblOperators.Text = "Operators"
        '
        'lblItems
        '
        Me.lblItems.AutoSize = True
        Me.lblItems.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItems.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblItems.Location = New System.Drawing.Point(268, 80)
        Me.lblItems.Name = "lblItems"
        Me.lblItems.Size = New System.Drawing.Size(39, 16)
        Me.lblItems.TabIndex = 32
        Me.lblItems.Text = "Items"
        '
        'lblFields
        '
        Me.lblFields.AutoSize = True
        Me.lblFields.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFields.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFields.Location = New System.Drawing.Point(14, 80)
        Me.lblFields.Name = "lblFields"
        Me.lblFields.Size = New System.Drawing.Size(38, 16)
        Me.lblFields.TabIndex = 31
        Me.lblFields.Text = "Fields"
        '
        'lblfiltersApplied
        '
        Me.lblfiltersApplied.AutoSize = True
        Me.lblfiltersApplied.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblfiltersApplied.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblfiltersApplied.Location = New System.Drawing.Point(14, 21)
        Me.lblfiltersApplied.Name = "lblfiltersApplied"
        Me.lblfiltersApplied.Size = New System.Drawing.Size(83, 16)
        Me.lblfiltersApplied.TabIndex = 29
        Me.lblfiltersApplied.Text = "Filters applied"
        '
        'txtTotQso
        '
        Me.txtTotQso.Location = New System.Drawing.Point(640, 145)
        Me.txtTotQso.Name = "txtTotQso"
        Me.txtTotQso.Size = New System.Drawing.Size(90, 20)
        Me.txtTotQso.TabIndex = 39
        Me.txtTotQso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblGridQso
        '
        Me.lblGridQso.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGridQso.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblGridQso.Location = New System.Drawing.Point(736, 124)
        Me.lblGridQso.Name = "lblGridQso"
        Me.lblGridQso.Size = New System.Drawing.Size(90, 19)
        Me.lblGridQso.TabIndex = 38
        Me.lblGridQso.Text = "Grid QSO"
        Me.lblGridQso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToOrderColumns = True
        Me.Grid.AllowUserToResizeColumns = False
        Me.Grid.AllowUserToResizeRows = False
        Me.Grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDate, Me.colCall, Me.colLocator, Me.colBand, Me.colMode, Me.colCountry, Me.colDxcc, Me.colState, Me.colCnty, Me.colLat, Me.colLon})
        Me.Grid.Location = New System.Drawing.Point(12, 171)
        Me.Grid.MultiSelect = False
        Me.Grid.Name = "Grid"
        Me.Grid.RowHeadersVisible = False
        Me.Grid.Size = New System.Drawing.Size(845, 210)
        Me.Grid.TabIndex = 40
        '
        'colDate
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colDate.DefaultCellStyle = DataGridViewCellStyle1
        Me.colDate.HeaderText = "DATE"
        Me.colDate.Name = "colDate"
        Me.colDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colDate.Width = 70
        '
        'colCall
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colCall.DefaultCellStyle = DataGridViewCellStyle7
        Me.colCall.HeaderText = "CALLSIGN"
        Me.colCall.Name = "colCall"
        Me.colCall.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colCall.Width = 85
        '
        'colLocator
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colLocator.DefaultCellStyle = DataGridViewCellStyle2
        Me.colLocator.HeaderText = "LOCATOR"
        Me.colLocator.Name = "colLocator"
        Me.colLocator.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colLocator.Width = 70
        '
        'colBand
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colBand.DefaultCellStyle = DataGridViewCellStyle3
        Me.colBand.HeaderText = "BAND"
        Me.colBand.Name = "colBand"
        Me.colBand.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colBand.Width = 40
        '
        'colMode
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colMode.DefaultCellStyle = DataGridViewCellStyle4
        Me.colMode.HeaderText = "MODE"
        Me.colMode.Name = "colMode"
        Me.colMode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colMode.Width = 60
        '
        'colCountry
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colCountry.DefaultCellStyle = DataGridViewCellStyle5
        Me.colCountry.HeaderText = "COUNTRY"
        Me.colCountry.Name = "colCountry"
        Me.colCountry.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colCountry.Width = 140
        '
        'colDxcc
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDxcc.DefaultCellStyle = DataGridViewCellStyle6
        Me.colDxcc.HeaderText = "DXCC"
        Me.colDxcc.Name = "colDxcc"
        Me.colDxcc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colDxcc.Width = 50
        '
        'colState
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colState.DefaultCellStyle = DataGridViewCellStyle8
        Me.colState.HeaderText = "STATE"
        Me.colState.Name = "colState"
        Me.colState.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colState.Width = 50
        '
        'colCnty
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colCnty.DefaultCellStyle = DataGridViewCellStyle9
        Me.colCnty.HeaderText = "COUNTY"
        Me.colCnty.Name = "colCnty"
        Me.colCnty.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'colLat
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colLat.DefaultCellStyle = DataGridViewCellStyle10
        Me.colLat.HeaderText = "LATITUDE"
        Me.colLat.Name = "colLat"
        Me.colLat.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colLat.Width = 80
        '
        'colLon
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colLon.DefaultCellStyle = DataGridViewCellStyle11
        Me.colLon.HeaderText = "LONGITUDE"
        Me.colLon.Name = "colLon"
        Me.colLon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.colLon.Width = 80
        '
        'txtGridQso
        '
        Me.txtGridQso.Location = New System.Drawing.Point(736, 145)
        Me.txtGridQso.Name = "txtGridQso"
        Me.txtGridQso.Size = New System.Drawing.Size(90, 20)
        Me.txtGridQso.TabIndex = 42
        Me.txtGridQso.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblQsoTotal
        '
        Me.lblQsoTotal.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQsoTotal.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblQsoTotal.Location = New System.Drawing.Point(636, 124)
        Me.lblQsoTotal.Name = "lblQsoTotal"
        Me.lblQsoTotal.Size = New System.Drawing.Size(94, 19)
        Me.lblQsoTotal.TabIndex = 41
        Me.lblQsoTotal.Text = "Total QSO"
        Me.lblQsoTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 464)
        Me.Controls.Add(Me.txtGridQso)
        Me.Controls.Add(Me.lblQsoTotal)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.txtTotQso)
        Me.Controls.Add(Me.lblGridQso)
        Me.Controls.Add(Me.grpFilter)
        Me.Controls.Add(Me.ssMain)
        Me.Controls.Add(Me.btnCreate)
        Me.Controls.Add(Me.MainMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "frmMain"
        Me.Text = "ADIF TO GOOGLE EARTH"
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.grpFilter.ResumeLayout(False)
        Me.grpFilter.PerformLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpenFileAdif As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ssMain As System.Windows.Forms.StatusStrip
    Friend WithEvents ssLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents grpFilter As System.Windows.Forms.GroupBox
    Friend WithEvents lblOperators As System.Windows.Forms.Label
    Friend WithEvents lblItems As System.Windows.Forms.Label
    Friend WithEvents lblFields As System.Windows.Forms.Label
    Friend WithEvents lblfiltersApplied As System.Windows.Forms.Label
    Friend WithEvents txtTotQso As System.Windows.Forms.TextBox
    Friend WithEvents lblGridQso As System.Windows.Forms.Label
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLocator As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCountry As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDxcc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCnty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cboFields As System.Windows.Forms.ComboBox
    Friend WithEvents cboOperators As System.Windows.Forms.ComboBox
    Friend WithEvents cboValue As System.Windows.Forms.ComboBox
    Friend WithEvents txtFilterApply As System.Windows.Forms.TextBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents txtGridQso As System.Windows.Forms.TextBox
    Friend WithEvents lblQsoTotal As System.Windows.Forms.Label
    Friend WithEvents mnuSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem

End Class
