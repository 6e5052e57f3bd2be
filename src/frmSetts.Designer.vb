<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetts
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetts))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tlpActiveSpeaker = New System.Windows.Forms.TableLayoutPanel
        Me.cmdActSndEndPlay = New System.Windows.Forms.Button
        Me.lblSound1 = New System.Windows.Forms.Label
        Me.lblSound2 = New System.Windows.Forms.Label
        Me.lblSoundSeries = New System.Windows.Forms.Label
        Me.lblSoundEnd = New System.Windows.Forms.Label
        Me.btnSound1 = New System.Windows.Forms.Button
        Me.btnSound2 = New System.Windows.Forms.Button
        Me.btnSoundSer = New System.Windows.Forms.Button
        Me.btnSoundEnd = New System.Windows.Forms.Button
        Me.cmdActSnd1Play = New System.Windows.Forms.Button
        Me.cmdActSnd2Play = New System.Windows.Forms.Button
        Me.cmdActSndSerPlay = New System.Windows.Forms.Button
        Me.lblActiveSpeaker = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.tlpActiveSpeaker.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tlpActiveSpeaker)
        Me.GroupBox1.Location = New System.Drawing.Point(25, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 133)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Звуковые колонки"
        '
        'tlpActiveSpeaker
        '
        Me.tlpActiveSpeaker.AutoSize = True
        Me.tlpActiveSpeaker.ColumnCount = 3
        Me.tlpActiveSpeaker.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.tlpActiveSpeaker.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 122.0!))
        Me.tlpActiveSpeaker.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.tlpActiveSpeaker.Controls.Add(Me.cmdActSndEndPlay, 2, 3)
        Me.tlpActiveSpeaker.Controls.Add(Me.lblSound1, 0, 0)
        Me.tlpActiveSpeaker.Controls.Add(Me.lblSound2, 0, 1)
        Me.tlpActiveSpeaker.Controls.Add(Me.lblSoundSeries, 0, 2)
        Me.tlpActiveSpeaker.Controls.Add(Me.lblSoundEnd, 0, 3)
        Me.tlpActiveSpeaker.Controls.Add(Me.btnSound1, 1, 0)
        Me.tlpActiveSpeaker.Controls.Add(Me.btnSound2, 1, 1)
        Me.tlpActiveSpeaker.Controls.Add(Me.btnSoundSer, 1, 2)
        Me.tlpActiveSpeaker.Controls.Add(Me.btnSoundEnd, 1, 3)
        Me.tlpActiveSpeaker.Controls.Add(Me.cmdActSnd1Play, 2, 0)
        Me.tlpActiveSpeaker.Controls.Add(Me.cmdActSnd2Play, 2, 1)
        Me.tlpActiveSpeaker.Controls.Add(Me.cmdActSndSerPlay, 2, 2)
        Me.tlpActiveSpeaker.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpActiveSpeaker.Location = New System.Drawing.Point(3, 16)
        Me.tlpActiveSpeaker.Name = "tlpActiveSpeaker"
        Me.tlpActiveSpeaker.RowCount = 4
        Me.tlpActiveSpeaker.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpActiveSpeaker.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpActiveSpeaker.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpActiveSpeaker.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tlpActiveSpeaker.Size = New System.Drawing.Size(244, 114)
        Me.tlpActiveSpeaker.TabIndex = 0
        '
        'cmdActSndEndPlay
        '
        Me.cmdActSndEndPlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdActSndEndPlay.FlatAppearance.BorderSize = 0
        Me.cmdActSndEndPlay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdActSndEndPlay.Image = CType(resources.GetObject("cmdActSndEndPlay.Image"), System.Drawing.Image)
        Me.cmdActSndEndPlay.Location = New System.Drawing.Point(220, 87)
        Me.cmdActSndEndPlay.Name = "cmdActSndEndPlay"
        Me.cmdActSndEndPlay.Size = New System.Drawing.Size(21, 24)
        Me.cmdActSndEndPlay.TabIndex = 11
        Me.cmdActSndEndPlay.UseVisualStyleBackColor = True
        '
        'lblSound1
        '
        Me.lblSound1.AutoSize = True
        Me.lblSound1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSound1.Location = New System.Drawing.Point(2, 2)
        Me.lblSound1.Margin = New System.Windows.Forms.Padding(2)
        Me.lblSound1.Name = "lblSound1"
        Me.lblSound1.Size = New System.Drawing.Size(91, 24)
        Me.lblSound1.TabIndex = 0
        Me.lblSound1.Text = "Звук 1"
        Me.lblSound1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSound2
        '
        Me.lblSound2.AutoSize = True
        Me.lblSound2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSound2.Location = New System.Drawing.Point(2, 30)
        Me.lblSound2.Margin = New System.Windows.Forms.Padding(2)
        Me.lblSound2.Name = "lblSound2"
        Me.lblSound2.Size = New System.Drawing.Size(91, 24)
        Me.lblSound2.TabIndex = 1
        Me.lblSound2.Text = "Звук 2"
        Me.lblSound2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSoundSeries
        '
        Me.lblSoundSeries.AutoSize = True
        Me.lblSoundSeries.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSoundSeries.Location = New System.Drawing.Point(2, 58)
        Me.lblSoundSeries.Margin = New System.Windows.Forms.Padding(2)
        Me.lblSoundSeries.Name = "lblSoundSeries"
        Me.lblSoundSeries.Size = New System.Drawing.Size(91, 24)
        Me.lblSoundSeries.TabIndex = 2
        Me.lblSoundSeries.Text = "Между сериями"
        Me.lblSoundSeries.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSoundEnd
        '
        Me.lblSoundEnd.AutoSize = True
        Me.lblSoundEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSoundEnd.Location = New System.Drawing.Point(2, 86)
        Me.lblSoundEnd.Margin = New System.Windows.Forms.Padding(2)
        Me.lblSoundEnd.Name = "lblSoundEnd"
        Me.lblSoundEnd.Size = New System.Drawing.Size(91, 26)
        Me.lblSoundEnd.TabIndex = 3
        Me.lblSoundEnd.Text = "Окончание"
        Me.lblSoundEnd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSound1
        '
        Me.btnSound1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSound1.Location = New System.Drawing.Point(98, 3)
        Me.btnSound1.Name = "btnSound1"
        Me.btnSound1.Size = New System.Drawing.Size(116, 22)
        Me.btnSound1.TabIndex = 4
        Me.btnSound1.Text = "Имя файла.wav"
        Me.btnSound1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSound1.UseVisualStyleBackColor = True
        '
        'btnSound2
        '
        Me.btnSound2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSound2.Location = New System.Drawing.Point(98, 31)
        Me.btnSound2.Name = "btnSound2"
        Me.btnSound2.Size = New System.Drawing.Size(116, 22)
        Me.btnSound2.TabIndex = 5
        Me.btnSound2.Text = "Имя файла.wav"
        Me.btnSound2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSound2.UseVisualStyleBackColor = True
        '
        'btnSoundSer
        '
        Me.btnSoundSer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSoundSer.Location = New System.Drawing.Point(98, 59)
        Me.btnSoundSer.Name = "btnSoundSer"
        Me.btnSoundSer.Size = New System.Drawing.Size(116, 22)
        Me.btnSoundSer.TabIndex = 6
        Me.btnSoundSer.Text = "Имя файла.wav"
        Me.btnSoundSer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSoundSer.UseVisualStyleBackColor = True
        '
        'btnSoundEnd
        '
        Me.btnSoundEnd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSoundEnd.Location = New System.Drawing.Point(98, 87)
        Me.btnSoundEnd.Name = "btnSoundEnd"
        Me.btnSoundEnd.Size = New System.Drawing.Size(116, 24)
        Me.btnSoundEnd.TabIndex = 7
        Me.btnSoundEnd.Text = "Имя файла.wav"
        Me.btnSoundEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSoundEnd.UseVisualStyleBackColor = True
        '
        'cmdActSnd1Play
        '
        Me.cmdActSnd1Play.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdActSnd1Play.FlatAppearance.BorderSize = 0
        Me.cmdActSnd1Play.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdActSnd1Play.Image = CType(resources.GetObject("cmdActSnd1Play.Image"), System.Drawing.Image)
        Me.cmdActSnd1Play.Location = New System.Drawing.Point(220, 3)
        Me.cmdActSnd1Play.Name = "cmdActSnd1Play"
        Me.cmdActSnd1Play.Size = New System.Drawing.Size(21, 22)
        Me.cmdActSnd1Play.TabIndex = 8
        Me.cmdActSnd1Play.UseVisualStyleBackColor = True
        '
        'cmdActSnd2Play
        '
        Me.cmdActSnd2Play.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdActSnd2Play.FlatAppearance.BorderSize = 0
        Me.cmdActSnd2Play.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdActSnd2Play.Image = CType(resources.GetObject("cmdActSnd2Play.Image"), System.Drawing.Image)
        Me.cmdActSnd2Play.Location = New System.Drawing.Point(220, 31)
        Me.cmdActSnd2Play.Name = "cmdActSnd2Play"
        Me.cmdActSnd2Play.Size = New System.Drawing.Size(21, 22)
        Me.cmdActSnd2Play.TabIndex = 9
        Me.cmdActSnd2Play.UseVisualStyleBackColor = True
        '
        'cmdActSndSerPlay
        '
        Me.cmdActSndSerPlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmdActSndSerPlay.FlatAppearance.BorderSize = 0
        Me.cmdActSndSerPlay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdActSndSerPlay.Image = CType(resources.GetObject("cmdActSndSerPlay.Image"), System.Drawing.Image)
        Me.cmdActSndSerPlay.Location = New System.Drawing.Point(220, 59)
        Me.cmdActSndSerPlay.Name = "cmdActSndSerPlay"
        Me.cmdActSndSerPlay.Size = New System.Drawing.Size(21, 22)
        Me.cmdActSndSerPlay.TabIndex = 10
        Me.cmdActSndSerPlay.UseVisualStyleBackColor = True
        '
        'lblActiveSpeaker
        '
        Me.lblActiveSpeaker.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblActiveSpeaker.Image = CType(resources.GetObject("lblActiveSpeaker.Image"), System.Drawing.Image)
        Me.lblActiveSpeaker.Location = New System.Drawing.Point(24, 14)
        Me.lblActiveSpeaker.Name = "lblActiveSpeaker"
        Me.lblActiveSpeaker.Size = New System.Drawing.Size(43, 26)
        Me.lblActiveSpeaker.TabIndex = 5
        '
        'frmSetts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 186)
        Me.Controls.Add(Me.lblActiveSpeaker)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetts"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Параметры звука"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tlpActiveSpeaker.ResumeLayout(False)
        Me.tlpActiveSpeaker.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tlpActiveSpeaker As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblSound1 As System.Windows.Forms.Label
    Friend WithEvents lblSound2 As System.Windows.Forms.Label
    Friend WithEvents lblSoundSeries As System.Windows.Forms.Label
    Friend WithEvents lblSoundEnd As System.Windows.Forms.Label
    Friend WithEvents btnSound1 As System.Windows.Forms.Button
    Friend WithEvents btnSound2 As System.Windows.Forms.Button
    Friend WithEvents btnSoundSer As System.Windows.Forms.Button
    Friend WithEvents btnSoundEnd As System.Windows.Forms.Button
    Friend WithEvents cmdActSnd1Play As System.Windows.Forms.Button
    Friend WithEvents cmdActSnd2Play As System.Windows.Forms.Button
    Friend WithEvents cmdActSndSerPlay As System.Windows.Forms.Button
    Friend WithEvents cmdActSndEndPlay As System.Windows.Forms.Button
    Friend WithEvents lblActiveSpeaker As System.Windows.Forms.Label
End Class
