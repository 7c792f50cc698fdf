<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IrrSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IrrSettings))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtComputerName = New System.Windows.Forms.TextBox()
        Me.txtServerName = New System.Windows.Forms.TextBox()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.ButSave = New System.Windows.Forms.Button()
        Me.ButServerSelect = New System.Windows.Forms.Button()
        Me.txtItemAmount = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtScanTimer = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButServerSelectDb = New System.Windows.Forms.Button()
        Me.txtServerNameDb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ComboBoxDB = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SetLogo = New System.Windows.Forms.PictureBox()
        Me.chkCombine = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBoxDBFile = New System.Windows.Forms.ComboBox()
        CType(Me.SetLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Computer Name :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "File Server Name :"
        '
        'txtComputerName
        '
        Me.txtComputerName.Location = New System.Drawing.Point(118, 37)
        Me.txtComputerName.Name = "txtComputerName"
        Me.txtComputerName.Size = New System.Drawing.Size(240, 20)
        Me.txtComputerName.TabIndex = 2
        '
        'txtServerName
        '
        Me.txtServerName.Location = New System.Drawing.Point(118, 63)
        Me.txtServerName.Name = "txtServerName"
        Me.txtServerName.Size = New System.Drawing.Size(208, 20)
        Me.txtServerName.TabIndex = 3
        '
        'ButCancel
        '
        Me.ButCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(282, 225)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButCancel.TabIndex = 10
        Me.ButCancel.Text = "Cancel"
        Me.ButCancel.UseVisualStyleBackColor = True
        '
        'ButSave
        '
        Me.ButSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButSave.Location = New System.Drawing.Point(201, 225)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(75, 23)
        Me.ButSave.TabIndex = 9
        Me.ButSave.Text = "Save"
        Me.ButSave.UseVisualStyleBackColor = True
        '
        'ButServerSelect
        '
        Me.ButServerSelect.Location = New System.Drawing.Point(332, 63)
        Me.ButServerSelect.Name = "ButServerSelect"
        Me.ButServerSelect.Size = New System.Drawing.Size(25, 20)
        Me.ButServerSelect.TabIndex = 4
        Me.ButServerSelect.Text = "..."
        Me.ButServerSelect.UseVisualStyleBackColor = True
        '
        'txtItemAmount
        '
        Me.txtItemAmount.Location = New System.Drawing.Point(118, 147)
        Me.txtItemAmount.Name = "txtItemAmount"
        Me.txtItemAmount.Size = New System.Drawing.Size(158, 20)
        Me.txtItemAmount.TabIndex = 7
        Me.txtItemAmount.Text = "300"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Item Count :"
        '
        'txtScanTimer
        '
        Me.txtScanTimer.Location = New System.Drawing.Point(118, 173)
        Me.txtScanTimer.Name = "txtScanTimer"
        Me.txtScanTimer.Size = New System.Drawing.Size(158, 20)
        Me.txtScanTimer.TabIndex = 8
        Me.txtScanTimer.Text = "1000"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Scan Timer :"
        '
        'ButServerSelectDb
        '
        Me.ButServerSelectDb.Location = New System.Drawing.Point(332, 89)
        Me.ButServerSelectDb.Name = "ButServerSelectDb"
        Me.ButServerSelectDb.Size = New System.Drawing.Size(25, 20)
        Me.ButServerSelectDb.TabIndex = 6
        Me.ButServerSelectDb.Text = "..."
        Me.ButServerSelectDb.UseVisualStyleBackColor = True
        '
        'txtServerNameDb
        '
        Me.txtServerNameDb.Location = New System.Drawing.Point(118, 89)
        Me.txtServerNameDb.Name = "txtServerNameDb"
        Me.txtServerNameDb.Size = New System.Drawing.Size(208, 20)
        Me.txtServerNameDb.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 93)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Db Server Name :"
        '
        'ComboBoxDB
        '
        Me.ComboBoxDB.FormattingEnabled = True
        Me.ComboBoxDB.Items.AddRange(New Object() {"ART", "Peltevo", "MELVILIA"})
        Me.ComboBoxDB.Location = New System.Drawing.Point(118, 11)
        Me.ComboBoxDB.Margin = New System.Windows.Forms.Padding(2)
        Me.ComboBoxDB.Name = "ComboBoxDB"
        Me.ComboBoxDB.Size = New System.Drawing.Size(240, 21)
        Me.ComboBoxDB.Sorted = True
        Me.ComboBoxDB.TabIndex = 1
        Me.ComboBoxDB.Text = "Peltevo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Headoffice System :"
        '
        'SetLogo
        '
        Me.SetLogo.Image = My.Resources.Resources.crelogo
        Me.SetLogo.Location = New System.Drawing.Point(282, 147)
        Me.SetLogo.Name = "SetLogo"
        Me.SetLogo.Size = New System.Drawing.Size(75, 69)
        Me.SetLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.SetLogo.TabIndex = 11
        Me.SetLogo.TabStop = False
        '
        'chkCombine
        '
        Me.chkCombine.AutoSize = True
        Me.chkCombine.Checked = True
        Me.chkCombine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCombine.Location = New System.Drawing.Point(118, 199)
        Me.chkCombine.Name = "chkCombine"
        Me.chkCombine.Size = New System.Drawing.Size(123, 17)
        Me.chkCombine.TabIndex = 12
        Me.chkCombine.Text = "Combine Scan Lines"
        Me.chkCombine.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 119)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Db File Name :"
        '
        'ComboBoxDBFile
        '
        Me.ComboBoxDBFile.FormattingEnabled = True
        Me.ComboBoxDBFile.Items.AddRange(New Object() {"Trader.FDB", "TraderART.FDB", "TraderMELVILIA.FDB", "TraderGLB.FDB", "TraderIK.FDB", "TraderRTL.FDB"})
        Me.ComboBoxDBFile.Location = New System.Drawing.Point(117, 116)
        Me.ComboBoxDBFile.Margin = New System.Windows.Forms.Padding(2)
        Me.ComboBoxDBFile.Name = "ComboBoxDBFile"
        Me.ComboBoxDBFile.Size = New System.Drawing.Size(240, 21)
        Me.ComboBoxDBFile.Sorted = True
        Me.ComboBoxDBFile.TabIndex = 14
        Me.ComboBoxDBFile.Text = "Peltevo"
        '
        'IrrSettings
        '
        Me.AcceptButton = Me.ButSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(377, 258)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBoxDBFile)
        Me.Controls.Add(Me.chkCombine)
        Me.Controls.Add(Me.SetLogo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboBoxDB)
        Me.Controls.Add(Me.ButServerSelectDb)
        Me.Controls.Add(Me.txtServerNameDb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtScanTimer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtItemAmount)
        Me.Controls.Add(Me.ButServerSelect)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.txtServerName)
        Me.Controls.Add(Me.txtComputerName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "IrrSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IRR Settings"
        Me.TopMost = True
        CType(Me.SetLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtComputerName As System.Windows.Forms.TextBox
    Friend WithEvents txtServerName As System.Windows.Forms.TextBox
    Friend WithEvents ButCancel As System.Windows.Forms.Button
    Friend WithEvents ButSave As System.Windows.Forms.Button
    Friend WithEvents ButServerSelect As System.Windows.Forms.Button
    Friend WithEvents txtItemAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtScanTimer As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButServerSelectDb As System.Windows.Forms.Button
    Friend WithEvents txtServerNameDb As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDB As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SetLogo As System.Windows.Forms.PictureBox
    Friend WithEvents chkCombine As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDBFile As System.Windows.Forms.ComboBox
End Class
