<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetup))
        Me.grpStationData = New System.Windows.Forms.GroupBox()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.txtLongitude = New System.Windows.Forms.TextBox()
        Me.txtLatitude = New System.Windows.Forms.TextBox()
        Me.txtLocator = New System.Windows.Forms.TextBox()
        Me.txtCallsign = New System.Windows.Forms.TextBox()
        Me.lblLocator = New System.Windows.Forms.Label()
        Me.lblLongitude = New System.Windows.Forms.Label()
        Me.lblLatitude = New System.Windows.Forms.Label()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblCall = New System.Windows.Forms.Label()
        Me.grpIcon = New System.Windows.Forms.GroupBox()
        Me.btnIcon = New System.Windows.Forms.Button()
        Me.pbMarkerIcon = New System.Windows.Forms.PictureBox()
        Me.lblMarkerIcon = New System.Windows.Forms.Label()
        Me.lblHomeIcon = New System.Windows.Forms.Label()
        Me.pbHomeIcon = New System.Windows.Forms.PictureBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.grpDestinationFolder = New System.Windows.Forms.GroupBox()
        Me.txtDestinationFolder = New System.Windows.Forms.TextBox()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.grpStationData.SuspendLayout
        Me.grpIcon.SuspendLayout
        CType(Me.pbMarkerIcon,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pbHomeIcon,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpDestinationFolder.SuspendLayout
        Me.SuspendLayout
        '
        'grpStationData
        '
        Me.grpStationData.Controls.Add(Me.txtDescription)
        Me.grpStationData.Controls.Add(Me.txtLongitude)
        Me.grpStationData.Controls.Add(Me.txtLatitude)
        Me.grpStationData.Controls.Add(Me.txtLocator)
        Me.grpStationData.Controls.Add(Me.txtCallsign)
        Me.grpStationData.Controls.Add(Me.lblLocator)
        Me.grpStationData.Controls.Add(Me.lblLongitude)
        Me.grpStationData.Controls.Add(Me.lblLatitude)
        Me.grpStationData.Controls.Add(Me.lblInfo)
        Me.grpStationData.Controls.Add(Me.lblCall)
        Me.grpStationData.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grpStationData.Location = New System.Drawing.Point(12, 74)
        Me.grpStationData.Name = "grpStationData"
        Me.grpStationData.Size = New System.Drawing.Size(281, 274)
        Me.grpStationData.TabIndex = 0
        Me.grpStationData.TabStop = false
        Me.grpStationData.Text = "My Station Data"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(71, 169)
        Me.txtDescription.Multiline = true
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDescription.Size = New System.Drawing.Size(194, 88)
        Me.txtDescription.TabIndex = 41
        '
        'txtLongitude
        '
        Me.txtLongitude.Location = New System.Drawing.Point(71, 132)
        Me.txtLongitude.Name = "txtLongitude"
        Me.txtLongitude.Size = New System.Drawing.Size(125, 26)
        Me.txtLongitude.TabIndex = 40
        '
        'txtLatitude
        '
        Me.txtLatitude.Location = New System.Drawing.Point(71, 100)
        Me.txtLatitude.Name = "txtLatitude"
        Me.txtLatitude.Size = New System.Drawing.Size(125, 26)
        Me.txtLatitude.TabIndex = 39
        '
        'txtLocator
        '
        Me.txtLocator.Location = New System.Drawing.Point(71, 68)
        Me.txtLocator.Name = "txtLocator"
        Me.txtLocator.Size = New System.Drawing.Size(125, 26)
        Me.txtLocator.TabIndex = 38
        '
        'txtCallsign
        '
        Me.txtCallsign.Location = New System.Drawing.Point(71, 36)
        Me.txtCallsign.Name = "txtCallsign"
        Me.txtCallsign.Size = New System.Drawing.Size(125, 26)
        Me.txtCallsign.TabIndex = 37
        '
        'lblLocator
        '
        Me.lblLocator.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblLocator.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblLocator.Location = New System.Drawing.Point(7, 71)
        Me.lblLocator.Name = "lblLocator"
        Me.lblLocator.Size = New System.Drawing.Size(58, 21)
        Me.lblLocator.TabIndex = 36
        Me.lblLocator.Text = "Locator"
        Me.lblLocator.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLongitude
        '
        Me.lblLongitude.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblLongitude.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblLongitude.Location = New System.Drawing.Point(6, 137)
        Me.lblLongitude.Name = "lblLongitude"
        Me.lblLongitude.Size = New System.Drawing.Size(59, 21)
        Me.lblLongitude.TabIndex = 35
        Me.lblLongitude.Text = "Longitude"
        Me.lblLongitude.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLatitude
        '
        Me.lblLatitude.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblLatitude.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblLatitude.Location = New System.Drawing.Point(-2, 103)
        Me.lblLatitude.Name = "lblLatitude"
        Me.lblLatitude.Size = New System.Drawing.Size(67, 21)
        Me.lblLatitude.TabIndex = 34
        Me.lblLatitude.Text = "Latitude"
        Me.lblLatitude.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblInfo.Location = New System.Drawing.Point(-2, 169)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(63, 21)
        Me.lblInfo.TabIndex = 33
        Me.lblInfo.Text = "Info"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCall
        '
        Me.lblCall.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCall.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblCall.Location = New System.Drawing.Point(6, 39)
        Me.lblCall.Name = "lblCall"
        Me.lblCall.Size = New System.Drawing.Size(59, 21)
        Me.lblCall.TabIndex = 32
        Me.lblCall.Text = "Callsign"
        Me.lblCall.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpIcon
        '
        Me.grpIcon.Controls.Add(Me.btnIcon)
        Me.grpIcon.Controls.Add(Me.pbMarkerIcon)
        Me.grpIcon.Controls.Add(Me.lblMarkerIcon)
        Me.grpIcon.Controls.Add(Me.lblHomeIcon)
        Me.grpIcon.Controls.Add(Me.pbHomeIcon)
        Me.grpIcon.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grpIcon.Location = New System.Drawing.Point(311, 74)
        Me.grpIcon.Name = "grpIcon"
        Me.grpIcon.Size = New System.Drawing.Size(193, 173)
        Me.grpIcon.TabIndex = 50
        Me.grpIcon.TabStop = false
        Me.grpIcon.Text = "Icon"
        '
        'btnIcon
        '
        Me.btnIcon.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnIcon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnIcon.Location = New System.Drawing.Point(57, 130)
        Me.btnIcon.Name = "btnIcon"
        Me.btnIcon.Size = New System.Drawing.Size(75, 28)
        Me.btnIcon.TabIndex = 54
        Me.btnIcon.Text = "&Icon"
        Me.btnIcon.UseVisualStyleBackColor = true
        '
        'pbMarkerIcon
        '
        Me.pbMarkerIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbMarkerIcon.Location = New System.Drawing.Point(123, 58)
        Me.pbMarkerIcon.Name = "pbMarkerIcon"
        Me.pbMarkerIcon.Size = New System.Drawing.Size(24, 24)
        Me.pbMarkerIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbMarkerIcon.TabIndex = 53
        Me.pbMarkerIcon.TabStop = false
        '
        'lblMarkerIcon
        '
        Me.lblMarkerIcon.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblMarkerIcon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblMarkerIcon.Location = New System.Drawing.Point(94, 36)
        Me.lblMarkerIcon.Name = "lblMarkerIcon"
        Me.lblMarkerIcon.Size = New System.Drawing.Size(100, 21)
        Me.lblMarkerIcon.TabIndex = 52
        Me.lblMarkerIcon.Text = "Marker Icon"
        Me.lblMarkerIcon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHomeIcon
        '
        Me.lblHomeIcon.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblHomeIcon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.lblHomeIcon.Location = New System.Drawing.Point(7, 36)
        Me.lblHomeIcon.Name = "lblHomeIcon"
        Me.lblHomeIcon.Size = New System.Drawing.Size(72, 21)
        Me.lblHomeIcon.TabIndex = 51
        Me.lblHomeIcon.Text = "Home icon"
        Me.lblHomeIcon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbHomeIcon
        '
        Me.pbHomeIcon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbHomeIcon.Location = New System.Drawing.Point(23, 58)
        Me.pbHomeIcon.Name = "pbHomeIcon"
        Me.pbHomeIcon.Size = New System.Drawing.Size(40, 40)
        Me.pbHomeIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbHomeIcon.TabIndex = 50
        Me.pbHomeIcon.TabStop = false
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.btnCancel.Location = New System.Drawing.Point(348, 320)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.TabIndex = 52
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = true
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Green
        Me.btnSave.Location = New System.Drawing.Point(429, 320)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 28)
        Me.btnSave.TabIndex = 51
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = true
        '
        'grpDestinationFolder
        '
        Me.grpDestinationFolder.Controls.Add(Me.txtDestinationFolder)
        Me.grpDestinationFolder.Controls.Add(Me.btnBrowse)
        Me.grpDestinationFolder.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grpDestinationFolder.Location = New System.Drawing.Point(13, 12)
        Me.grpDestinationFolder.Name = "grpDestinationFolder"
        Me.grpDestinationFolder.Size = New System.Drawing.Size(491, 56)
        Me.grpDestinationFolder.TabIndex = 53
        Me.grpDestinationFolder.TabStop = false
        Me.grpDestinationFolder.Text = "Destination Folder Kml File"
        '
        'txtDestinationFolder
        '
        Me.txtDestinationFolder.Location = New System.Drawing.Point(9, 22)
        Me.txtDestinationFolder.Name = "txtDestinationFolder"
        Me.txtDestinationFolder.Size = New System.Drawing.Size(395, 26)
        Me.txtDestinationFolder.TabIndex = 56
        '
        'btnBrowse
        '
        Me.btnBrowse.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnBrowse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.btnBrowse.Location = New System.Drawing.Point(410, 22)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 28)
        Me.btnBrowse.TabIndex = 55
        Me.btnBrowse.Text = "&Browse"
        Me.btnBrowse.UseVisualStyleBackColor = true
        '
        'frmSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 360)
        Me.ControlBox = false
        Me.Controls.Add(Me.grpDestinationFolder)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.grpIcon)
        Me.Controls.Add(Me.grpStationData)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Name = "frmSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SETUP"
        Me.grpStationData.ResumeLayout(false)
        Me.grpStationData.PerformLayout
        Me.grpIcon.ResumeLayout(false)
        CType(Me.pbMarkerIcon,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pbHomeIcon,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpDestinationFolder.ResumeLayout(false)
        Me.grpDestinationFolder.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents grpStationData As System.Windows.Forms.GroupBox
    Friend WithEvents lblCall As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents txtLongitude As System.Windows.Forms.TextBox
    Friend WithEvents txtLatitude As System.Windows.Forms.TextBox
    Friend WithEvents txtLocator As System.Windows.Forms.TextBox
    Friend WithEvents txtCallsign As System.Windows.Forms.TextBox
    Friend WithEvents lblLocator As System.Windows.Forms.Label
    Friend WithEvents lblLongitude As System.Windows.Forms.Label
    Friend WithEvents lblLatitude As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents grpIcon As System.Windows.Forms.GroupBox
    Friend WithEvents btnIcon As System.Windows.Forms.Button
    Friend WithEvents pbMarkerIcon As System.Windows.Forms.PictureBox
    Friend WithEvents lblMarkerIcon As System.Windows.Forms.Label
    Friend WithEvents lblHomeIcon As System.Windows.Forms.Label
    Friend WithEvents pbHomeIcon As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents grpDestinationFolder As System.Windows.Forms.GroupBox
    Friend WithEvents txtDestinationFolder As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
End Class
