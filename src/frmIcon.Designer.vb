<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIcon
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
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIcon))
        Me.grdIconMarker = New System.Windows.Forms.DataGridView()
        Me.grdIconHome = New System.Windows.Forms.DataGridView()
        Me.txtHome = New System.Windows.Forms.TextBox()
        Me.txtMarker = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblHome = New System.Windows.Forms.Label()
        Me.lblMarker = New System.Windows.Forms.Label()
        Me.colHome = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colNameHome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMarker = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colNameMarker = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grdIconMarker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdIconHome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdIconMarker
        '
        Me.grdIconMarker.AllowUserToAddRows = False
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdIconMarker.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.grdIconMarker.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdIconMarker.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMarker, Me.colNameMarker})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdIconMarker.DefaultCellStyle = DataGridViewCellStyle21
        Me.grdIconMarker.Location = New System.Drawing.Point(12, 12)
        Me.grdIconMarker.Name = "grdIconMarker"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdIconMarker.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.grdIconMarker.RowHeadersVisible = False
        Me.grdIconMarker.Size = New System.Drawing.Size(200, 114)
        Me.grdIconMarker.TabIndex = 0
        '
        'grdIconHome
        '
        Me.grdIconHome.AllowUserToAddRows = False
        Me.grdIconHome.AllowUserToResizeRows = False
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.grdIconHome.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.grdIconHome.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdIconHome.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colHome, Me.colNameHome})
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdIconHome.DefaultCellStyle = DataGridViewCellStyle26
        Me.grdIconHome.Location = New System.Drawing.Point(218, 12)
        Me.grdIconHome.Name = "grdIconHome"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdIconHome.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.grdIconHome.RowHeadersVisible = False
        Me.grdIconHome.Size = New System.Drawing.Size(200, 114)
        Me.grdIconHome.TabIndex = 1
        '
        'txtHome
        '
        Me.txtHome.Location = New System.Drawing.Point(273, 132)
        Me.txtHome.Name = "txtHome"
        Me.txtHome.Size = New System.Drawing.Size(145, 20)
        Me.txtHome.TabIndex = 2
        '
        'txtMarker
        '
        Me.txtMarker.Location = New System.Drawing.Point(67, 133)
        Me.txtMarker.Name = "txtMarker"
        Me.txtMarker.Size = New System.Drawing.Size(145, 20)
        Me.txtMarker.TabIndex = 3
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Green
        Me.btnSave.Location = New System.Drawing.Point(343, 166)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 28)
        Me.btnSave.TabIndex = 49
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.Location = New System.Drawing.Point(262, 166)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.TabIndex = 50
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblHome
        '
        Me.lblHome.AutoSize = True
        Me.lblHome.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHome.Location = New System.Drawing.Point(230, 134)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(37, 16)
        Me.lblHome.TabIndex = 51
        Me.lblHome.Text = "Home"
        '
        'lblMarker
        '
        Me.lblMarker.AutoSize = True
        Me.lblMarker.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMarker.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblMarker.Location = New System.Drawing.Point(14, 134)
        Me.lblMarker.Name = "lblMarker"
        Me.lblMarker.Size = New System.Drawing.Size(47, 16)
        Me.lblMarker.TabIndex = 52
        Me.lblMarker.Text = "Marker"
        '
        'colHome
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.NullValue = CType(resources.GetObject("DataGridViewCellStyle5.NullValue"), Object)
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colHome.DefaultCellStyle = DataGridViewCellStyle25
        Me.colHome.HeaderText = "HOME"
        Me.colHome.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.colHome.Name = "colHome"
        Me.colHome.Width = 60
        '
        'colNameHome
        '
        Me.colNameHome.HeaderText = "NAME"
        Me.colNameHome.Name = "colNameHome"
        Me.colNameHome.Width = 120
        '
        'colMarker
        '
        Me.colMarker.HeaderText = "MARKER"
        Me.colMarker.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.colMarker.Name = "colMarker"
        Me.colMarker.Width = 60
        '
        'colNameMarker
        '
        Me.colNameMarker.HeaderText = "NAME"
        Me.colNameMarker.Name = "colNameMarker"
        Me.colNameMarker.Width = 120
        '
        'frmIcon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 206)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMarker)
        Me.Controls.Add(Me.lblHome)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtMarker)
        Me.Controls.Add(Me.txtHome)
        Me.Controls.Add(Me.grdIconHome)
        Me.Controls.Add(Me.grdIconMarker)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "frmIcon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ICON"
        CType(Me.grdIconMarker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdIconHome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdIconMarker As DataGridView
    Friend WithEvents grdIconHome As DataGridView
    Friend WithEvents txtHome As TextBox
    Friend WithEvents txtMarker As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblHome As Label
    Friend WithEvents lblMarker As Label
    Friend WithEvents colHome As DataGridViewImageColumn
    Friend WithEvents colNameHome As DataGridViewTextBoxColumn
    Friend WithEvents colMarker As DataGridViewImageColumn
    Friend WithEvents colNameMarker As DataGridViewTextBoxColumn
End Class
