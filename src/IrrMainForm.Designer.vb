<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IrrMainForm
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
        Me.lblServer = New System.Windows.Forms.Label()
        Me.lblServerDB = New System.Windows.Forms.Label()
        Me.lblComputer = New System.Windows.Forms.Label()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.ButSettings = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssInfo2 = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblServer
        '
        Me.lblServer.AutoSize = True
        Me.lblServer.Location = New System.Drawing.Point(12, 13)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(0, 13)
        Me.lblServer.TabIndex = 0
        '
        'lblServerDB
        '
        Me.lblServerDB.AutoSize = True
        Me.lblServerDB.Location = New System.Drawing.Point(12, 40)
        Me.lblServerDB.Name = "lblServerDB"
        Me.lblServerDB.Size = New System.Drawing.Size(0, 13)
        Me.lblServerDB.TabIndex = 1
        '
        'lblComputer
        '
        Me.lblComputer.AutoSize = True
        Me.lblComputer.Location = New System.Drawing.Point(12, 67)
        Me.lblComputer.Name = "lblComputer"
        Me.lblComputer.Size = New System.Drawing.Size(0, 13)
        Me.lblComputer.TabIndex = 2
        '
        'PicLogo
        '
        Me.PicLogo.Location = New System.Drawing.Point(282, 12)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(75, 69)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicLogo.TabIndex = 3
        Me.PicLogo.TabStop = False
        '
        'ButSettings
        '
        Me.ButSettings.Location = New System.Drawing.Point(12, 93)
        Me.ButSettings.Name = "ButSettings"
        Me.ButSettings.Size = New System.Drawing.Size(75, 23)
        Me.ButSettings.TabIndex = 4
        Me.ButSettings.Text = "Settings"
        Me.ButSettings.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssInfo2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 128)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(369, 22)
        Me.StatusStrip1.TabIndex = 5
        '
        'tssInfo2
        '
        Me.tssInfo2.Name = "tssInfo2"
        Me.tssInfo2.Size = New System.Drawing.Size(0, 17)
        '
        'IrrMainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(369, 150)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ButSettings)
        Me.Controls.Add(Me.PicLogo)
        Me.Controls.Add(Me.lblComputer)
        Me.Controls.Add(Me.lblServerDB)
        Me.Controls.Add(Me.lblServer)
        Me.Name = "IrrMainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IRR"
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents lblServerDB As System.Windows.Forms.Label
    Friend WithEvents lblComputer As System.Windows.Forms.Label
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ButSettings As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssInfo2 As System.Windows.Forms.ToolStripStatusLabel
End Class
