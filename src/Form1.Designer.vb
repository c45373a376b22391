<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.slt_exedir = New System.Windows.Forms.Button()
        Me.cb_gold = New System.Windows.Forms.CheckBox()
        Me.cb_PVP = New System.Windows.Forms.CheckBox()
        Me.cb_sync = New System.Windows.Forms.CheckBox()
        Me.tb_port = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tb_players = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'slt_exedir
        '
        Me.slt_exedir.Location = New System.Drawing.Point(12, 12)
        Me.slt_exedir.Name = "slt_exedir"
        Me.slt_exedir.Size = New System.Drawing.Size(100, 23)
        Me.slt_exedir.TabIndex = 0
        Me.slt_exedir.Text = "Select EXE"
        Me.slt_exedir.UseVisualStyleBackColor = True
        '
        'cb_gold
        '
        Me.cb_gold.AutoSize = True
        Me.cb_gold.Location = New System.Drawing.Point(12, 41)
        Me.cb_gold.Name = "cb_gold"
        Me.cb_gold.Size = New System.Drawing.Size(48, 17)
        Me.cb_gold.TabIndex = 1
        Me.cb_gold.Text = "Gold"
        Me.cb_gold.UseVisualStyleBackColor = True
        '
        'cb_PVP
        '
        Me.cb_PVP.AutoSize = True
        Me.cb_PVP.Location = New System.Drawing.Point(12, 64)
        Me.cb_PVP.Name = "cb_PVP"
        Me.cb_PVP.Size = New System.Drawing.Size(46, 17)
        Me.cb_PVP.TabIndex = 2
        Me.cb_PVP.Text = "PvP"
        Me.cb_PVP.UseVisualStyleBackColor = True
        '
        'cb_sync
        '
        Me.cb_sync.AutoSize = True
        Me.cb_sync.Location = New System.Drawing.Point(12, 87)
        Me.cb_sync.Name = "cb_sync"
        Me.cb_sync.Size = New System.Drawing.Size(50, 17)
        Me.cb_sync.TabIndex = 3
        Me.cb_sync.Text = "Sync"
        Me.cb_sync.UseVisualStyleBackColor = True
        '
        'tb_port
        '
        Me.tb_port.Location = New System.Drawing.Point(210, 35)
        Me.tb_port.Name = "tb_port"
        Me.tb_port.Size = New System.Drawing.Size(100, 20)
        Me.tb_port.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(210, 137)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Start"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'tb_players
        '
        Me.tb_players.Location = New System.Drawing.Point(210, 84)
        Me.tb_players.Name = "tb_players"
        Me.tb_players.Size = New System.Drawing.Size(100, 20)
        Me.tb_players.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(180, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Port:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(165, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Players:"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 172)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tb_players)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.tb_port)
        Me.Controls.Add(Me.cb_sync)
        Me.Controls.Add(Me.cb_PVP)
        Me.Controls.Add(Me.cb_gold)
        Me.Controls.Add(Me.slt_exedir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Server Manager"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents slt_exedir As System.Windows.Forms.Button
    Friend WithEvents cb_gold As System.Windows.Forms.CheckBox
    Friend WithEvents cb_PVP As System.Windows.Forms.CheckBox
    Friend WithEvents cb_sync As System.Windows.Forms.CheckBox
    Friend WithEvents tb_port As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tb_players As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
