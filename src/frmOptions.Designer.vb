<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Me.btnSaveReceiveTimeout = New System.Windows.Forms.Button
        Me.txtReceiveTimeout = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSavePort = New System.Windows.Forms.Button
        Me.btnSaveInterfaces = New System.Windows.Forms.Button
        Me.cboNetworkInterfaces = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUdpPort = New System.Windows.Forms.TextBox
        Me.lblUdpPort = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.chkOverwriteCsv = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSaveLocation = New System.Windows.Forms.Button
        Me.txtFolder = New System.Windows.Forms.TextBox
        Me.txtFilename = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblFilename = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkCombinedCsv = New System.Windows.Forms.CheckBox
        Me.pnlCsvInterval = New System.Windows.Forms.Panel
        Me.btnSaveInterval = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtWriteInterval = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkEcm1 = New System.Windows.Forms.CheckBox
        Me.chkEcm5 = New System.Windows.Forms.CheckBox
        Me.chkEcm4 = New System.Windows.Forms.CheckBox
        Me.chkEcm3 = New System.Windows.Forms.CheckBox
        Me.chkEcm2 = New System.Windows.Forms.CheckBox
        Me.chkDebug = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.pnlCsvInterval.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSaveReceiveTimeout
        '
        Me.btnSaveReceiveTimeout.Location = New System.Drawing.Point(237, 79)
        Me.btnSaveReceiveTimeout.Name = "btnSaveReceiveTimeout"
        Me.btnSaveReceiveTimeout.Size = New System.Drawing.Size(94, 23)
        Me.btnSaveReceiveTimeout.TabIndex = 21
        Me.btnSaveReceiveTimeout.Text = "Save Timeout"
        Me.btnSaveReceiveTimeout.UseVisualStyleBackColor = True
        '
        'txtReceiveTimeout
        '
        Me.txtReceiveTimeout.Location = New System.Drawing.Point(190, 81)
        Me.txtReceiveTimeout.Name = "txtReceiveTimeout"
        Me.txtReceiveTimeout.Size = New System.Drawing.Size(41, 20)
        Me.txtReceiveTimeout.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(47, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Recieve Timeout (seconds)"
        '
        'btnSavePort
        '
        Me.btnSavePort.Location = New System.Drawing.Point(237, 14)
        Me.btnSavePort.Name = "btnSavePort"
        Me.btnSavePort.Size = New System.Drawing.Size(94, 23)
        Me.btnSavePort.TabIndex = 18
        Me.btnSavePort.Text = "Save Port"
        Me.btnSavePort.UseVisualStyleBackColor = True
        '
        'btnSaveInterfaces
        '
        Me.btnSaveInterfaces.Location = New System.Drawing.Point(237, 46)
        Me.btnSaveInterfaces.Name = "btnSaveInterfaces"
        Me.btnSaveInterfaces.Size = New System.Drawing.Size(94, 23)
        Me.btnSaveInterfaces.TabIndex = 17
        Me.btnSaveInterfaces.Text = "Save Interface"
        Me.btnSaveInterfaces.UseVisualStyleBackColor = True
        '
        'cboNetworkInterfaces
        '
        Me.cboNetworkInterfaces.FormattingEnabled = True
        Me.cboNetworkInterfaces.Location = New System.Drawing.Point(110, 48)
        Me.cboNetworkInterfaces.Name = "cboNetworkInterfaces"
        Me.cboNetworkInterfaces.Size = New System.Drawing.Size(121, 21)
        Me.cboNetworkInterfaces.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Network Interface"
        '
        'txtUdpPort
        '
        Me.txtUdpPort.Location = New System.Drawing.Point(131, 16)
        Me.txtUdpPort.Name = "txtUdpPort"
        Me.txtUdpPort.Size = New System.Drawing.Size(100, 20)
        Me.txtUdpPort.TabIndex = 14
        '
        'lblUdpPort
        '
        Me.lblUdpPort.AutoSize = True
        Me.lblUdpPort.Location = New System.Drawing.Point(73, 19)
        Me.lblUdpPort.Name = "lblUdpPort"
        Me.lblUdpPort.Size = New System.Drawing.Size(52, 13)
        Me.lblUdpPort.TabIndex = 13
        Me.lblUdpPort.Text = "UDP Port"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(131, 538)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'chkOverwriteCsv
        '
        Me.chkOverwriteCsv.AutoSize = True
        Me.chkOverwriteCsv.Location = New System.Drawing.Point(14, 312)
        Me.chkOverwriteCsv.Name = "chkOverwriteCsv"
        Me.chkOverwriteCsv.Size = New System.Drawing.Size(171, 17)
        Me.chkOverwriteCsv.TabIndex = 25
        Me.chkOverwriteCsv.Text = "Single CSV Record (Overwrite)"
        Me.chkOverwriteCsv.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnSaveLocation)
        Me.Panel1.Controls.Add(Me.txtFolder)
        Me.Panel1.Controls.Add(Me.txtFilename)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblFilename)
        Me.Panel1.Location = New System.Drawing.Point(14, 365)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(317, 124)
        Me.Panel1.TabIndex = 26
        '
        'btnSaveLocation
        '
        Me.btnSaveLocation.Location = New System.Drawing.Point(95, 86)
        Me.btnSaveLocation.Name = "btnSaveLocation"
        Me.btnSaveLocation.Size = New System.Drawing.Size(113, 23)
        Me.btnSaveLocation.TabIndex = 4
        Me.btnSaveLocation.Text = "Save Location"
        Me.btnSaveLocation.UseVisualStyleBackColor = True
        '
        'txtFolder
        '
        Me.txtFolder.Location = New System.Drawing.Point(68, 33)
        Me.txtFolder.Multiline = True
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.Size = New System.Drawing.Size(227, 47)
        Me.txtFolder.TabIndex = 3
        '
        'txtFilename
        '
        Me.txtFilename.Location = New System.Drawing.Point(68, 8)
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(227, 20)
        Me.txtFilename.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(23, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Folder"
        '
        'lblFilename
        '
        Me.lblFilename.AutoSize = True
        Me.lblFilename.Location = New System.Drawing.Point(13, 11)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(49, 13)
        Me.lblFilename.TabIndex = 0
        Me.lblFilename.Text = "Filename"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 350)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "CSV File Location"
        '
        'chkCombinedCsv
        '
        Me.chkCombinedCsv.AutoSize = True
        Me.chkCombinedCsv.Location = New System.Drawing.Point(14, 264)
        Me.chkCombinedCsv.Name = "chkCombinedCsv"
        Me.chkCombinedCsv.Size = New System.Drawing.Size(168, 17)
        Me.chkCombinedCsv.TabIndex = 28
        Me.chkCombinedCsv.Text = "Write Combined CSV Records"
        Me.chkCombinedCsv.UseVisualStyleBackColor = True
        '
        'pnlCsvInterval
        '
        Me.pnlCsvInterval.Controls.Add(Me.btnSaveInterval)
        Me.pnlCsvInterval.Controls.Add(Me.Label3)
        Me.pnlCsvInterval.Controls.Add(Me.txtWriteInterval)
        Me.pnlCsvInterval.Location = New System.Drawing.Point(36, 279)
        Me.pnlCsvInterval.Name = "pnlCsvInterval"
        Me.pnlCsvInterval.Size = New System.Drawing.Size(295, 27)
        Me.pnlCsvInterval.TabIndex = 29
        '
        'btnSaveInterval
        '
        Me.btnSaveInterval.Location = New System.Drawing.Point(201, 1)
        Me.btnSaveInterval.Name = "btnSaveInterval"
        Me.btnSaveInterval.Size = New System.Drawing.Size(94, 23)
        Me.btnSaveInterval.TabIndex = 27
        Me.btnSaveInterval.Text = "Save Interval"
        Me.btnSaveInterval.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "CSV Write Interval (seconds)"
        '
        'txtWriteInterval
        '
        Me.txtWriteInterval.Location = New System.Drawing.Point(154, 3)
        Me.txtWriteInterval.Name = "txtWriteInterval"
        Me.txtWriteInterval.Size = New System.Drawing.Size(41, 20)
        Me.txtWriteInterval.TabIndex = 25
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(191, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Write CSV data for the following ECMs:"
        '
        'chkEcm1
        '
        Me.chkEcm1.AutoSize = True
        Me.chkEcm1.Location = New System.Drawing.Point(32, 145)
        Me.chkEcm1.Name = "chkEcm1"
        Me.chkEcm1.Size = New System.Drawing.Size(58, 17)
        Me.chkEcm1.TabIndex = 31
        Me.chkEcm1.Text = "ECM 1"
        Me.chkEcm1.UseVisualStyleBackColor = True
        '
        'chkEcm5
        '
        Me.chkEcm5.AutoSize = True
        Me.chkEcm5.Location = New System.Drawing.Point(32, 237)
        Me.chkEcm5.Name = "chkEcm5"
        Me.chkEcm5.Size = New System.Drawing.Size(58, 17)
        Me.chkEcm5.TabIndex = 32
        Me.chkEcm5.Text = "ECM 5"
        Me.chkEcm5.UseVisualStyleBackColor = True
        '
        'chkEcm4
        '
        Me.chkEcm4.AutoSize = True
        Me.chkEcm4.Location = New System.Drawing.Point(32, 214)
        Me.chkEcm4.Name = "chkEcm4"
        Me.chkEcm4.Size = New System.Drawing.Size(58, 17)
        Me.chkEcm4.TabIndex = 33
        Me.chkEcm4.Text = "ECM 4"
        Me.chkEcm4.UseVisualStyleBackColor = True
        '
        'chkEcm3
        '
        Me.chkEcm3.AutoSize = True
        Me.chkEcm3.Location = New System.Drawing.Point(32, 191)
        Me.chkEcm3.Name = "chkEcm3"
        Me.chkEcm3.Size = New System.Drawing.Size(58, 17)
        Me.chkEcm3.TabIndex = 34
        Me.chkEcm3.Text = "ECM 3"
        Me.chkEcm3.UseVisualStyleBackColor = True
        '
        'chkEcm2
        '
        Me.chkEcm2.AutoSize = True
        Me.chkEcm2.Location = New System.Drawing.Point(32, 168)
        Me.chkEcm2.Name = "chkEcm2"
        Me.chkEcm2.Size = New System.Drawing.Size(58, 17)
        Me.chkEcm2.TabIndex = 35
        Me.chkEcm2.Text = "ECM 2"
        Me.chkEcm2.UseVisualStyleBackColor = True
        '
        'chkDebug
        '
        Me.chkDebug.AutoSize = True
        Me.chkDebug.Location = New System.Drawing.Point(15, 511)
        Me.chkDebug.Name = "chkDebug"
        Me.chkDebug.Size = New System.Drawing.Size(105, 17)
        Me.chkDebug.TabIndex = 36
        Me.chkDebug.Text = "Write Debug File"
        Me.chkDebug.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 568)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkDebug)
        Me.Controls.Add(Me.chkEcm2)
        Me.Controls.Add(Me.chkEcm3)
        Me.Controls.Add(Me.chkEcm4)
        Me.Controls.Add(Me.chkEcm5)
        Me.Controls.Add(Me.chkEcm1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.pnlCsvInterval)
        Me.Controls.Add(Me.chkCombinedCsv)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkOverwriteCsv)
        Me.Controls.Add(Me.btnSaveReceiveTimeout)
        Me.Controls.Add(Me.txtReceiveTimeout)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSavePort)
        Me.Controls.Add(Me.btnSaveInterfaces)
        Me.Controls.Add(Me.cboNetworkInterfaces)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtUdpPort)
        Me.Controls.Add(Me.lblUdpPort)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "tenEcmCsvLogger Options"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlCsvInterval.ResumeLayout(False)
        Me.pnlCsvInterval.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSaveReceiveTimeout As System.Windows.Forms.Button
    Friend WithEvents txtReceiveTimeout As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSavePort As System.Windows.Forms.Button
    Friend WithEvents btnSaveInterfaces As System.Windows.Forms.Button
    Friend WithEvents cboNetworkInterfaces As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUdpPort As System.Windows.Forms.TextBox
    Friend WithEvents lblUdpPort As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents chkOverwriteCsv As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents txtFilename As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblFilename As System.Windows.Forms.Label
    Friend WithEvents btnSaveLocation As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkCombinedCsv As System.Windows.Forms.CheckBox
    Friend WithEvents pnlCsvInterval As System.Windows.Forms.Panel
    Friend WithEvents btnSaveInterval As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtWriteInterval As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkEcm1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEcm5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEcm4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEcm3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEcm2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkDebug As System.Windows.Forms.CheckBox
End Class
