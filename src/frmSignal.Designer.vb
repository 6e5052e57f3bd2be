<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSignal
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
        Me.lblClrDur1 = New System.Windows.Forms.Label
        Me.lblClrDur2 = New System.Windows.Forms.Label
        Me.lblSndDur1 = New System.Windows.Forms.Label
        Me.lblSndDur2 = New System.Windows.Forms.Label
        Me.lblSignal = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblSignalVar = New System.Windows.Forms.Label
        Me.lblBetweenClr = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblBetweenSnd = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblClrDel1 = New System.Windows.Forms.Label
        Me.lblClrDel2 = New System.Windows.Forms.Label
        Me.lblSndDel1 = New System.Windows.Forms.Label
        Me.lblSndDel2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblClrDur1
        '
        Me.lblClrDur1.BackColor = System.Drawing.SystemColors.Control
        Me.lblClrDur1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClrDur1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblClrDur1.Location = New System.Drawing.Point(233, 12)
        Me.lblClrDur1.Margin = New System.Windows.Forms.Padding(3)
        Me.lblClrDur1.Name = "lblClrDur1"
        Me.lblClrDur1.Size = New System.Drawing.Size(457, 20)
        Me.lblClrDur1.TabIndex = 0
        Me.lblClrDur1.Text = "Длительность Цвет 1"
        Me.lblClrDur1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClrDur2
        '
        Me.lblClrDur2.BackColor = System.Drawing.SystemColors.Control
        Me.lblClrDur2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblClrDur2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblClrDur2.Location = New System.Drawing.Point(233, 64)
        Me.lblClrDur2.Margin = New System.Windows.Forms.Padding(3)
        Me.lblClrDur2.Name = "lblClrDur2"
        Me.lblClrDur2.Size = New System.Drawing.Size(457, 20)
        Me.lblClrDur2.TabIndex = 1
        Me.lblClrDur2.Text = "Длительность Цвет 2"
        Me.lblClrDur2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSndDur1
        '
        Me.lblSndDur1.BackColor = System.Drawing.SystemColors.Control
        Me.lblSndDur1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSndDur1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSndDur1.Location = New System.Drawing.Point(233, 116)
        Me.lblSndDur1.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSndDur1.Name = "lblSndDur1"
        Me.lblSndDur1.Size = New System.Drawing.Size(457, 20)
        Me.lblSndDur1.TabIndex = 2
        Me.lblSndDur1.Text = "Длительность Звук 1"
        Me.lblSndDur1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSndDur2
        '
        Me.lblSndDur2.BackColor = System.Drawing.SystemColors.Control
        Me.lblSndDur2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSndDur2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSndDur2.Location = New System.Drawing.Point(233, 168)
        Me.lblSndDur2.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSndDur2.Name = "lblSndDur2"
        Me.lblSndDur2.Size = New System.Drawing.Size(457, 20)
        Me.lblSndDur2.TabIndex = 3
        Me.lblSndDur2.Text = "Длительность Звук 2"
        Me.lblSndDur2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSignal
        '
        Me.lblSignal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSignal.BackColor = System.Drawing.SystemColors.Control
        Me.lblSignal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSignal.Location = New System.Drawing.Point(60, 220)
        Me.lblSignal.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSignal.Name = "lblSignal"
        Me.lblSignal.Size = New System.Drawing.Size(628, 20)
        Me.lblSignal.TabIndex = 4
        Me.lblSignal.Text = "Интервал молчания + интервал сигнала"
        Me.lblSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Цвет 1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 68)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Цвет 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 120)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Звук 1"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 172)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Звук 2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 223)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Сигнал"
        '
        'lblSignalVar
        '
        Me.lblSignalVar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSignalVar.BackColor = System.Drawing.SystemColors.Control
        Me.lblSignalVar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblSignalVar.Location = New System.Drawing.Point(60, 244)
        Me.lblSignalVar.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSignalVar.Name = "lblSignalVar"
        Me.lblSignalVar.Size = New System.Drawing.Size(628, 20)
        Me.lblSignalVar.TabIndex = 10
        Me.lblSignalVar.Text = "Для расчета"
        Me.lblSignalVar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSignalVar.Visible = False
        '
        'lblBetweenClr
        '
        Me.lblBetweenClr.BackColor = System.Drawing.SystemColors.Control
        Me.lblBetweenClr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBetweenClr.Location = New System.Drawing.Point(60, 38)
        Me.lblBetweenClr.Margin = New System.Windows.Forms.Padding(3)
        Me.lblBetweenClr.Name = "lblBetweenClr"
        Me.lblBetweenClr.Size = New System.Drawing.Size(630, 20)
        Me.lblBetweenClr.TabIndex = 11
        Me.lblBetweenClr.Text = "Интервал между цветами"
        Me.lblBetweenClr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(5, 99)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(685, 2)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Интервал между?"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBetweenSnd
        '
        Me.lblBetweenSnd.BackColor = System.Drawing.SystemColors.Control
        Me.lblBetweenSnd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBetweenSnd.Location = New System.Drawing.Point(60, 142)
        Me.lblBetweenSnd.Margin = New System.Windows.Forms.Padding(3)
        Me.lblBetweenSnd.Name = "lblBetweenSnd"
        Me.lblBetweenSnd.Size = New System.Drawing.Size(630, 20)
        Me.lblBetweenSnd.TabIndex = 13
        Me.lblBetweenSnd.Text = "Интервал между звуками"
        Me.lblBetweenSnd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(5, 203)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(685, 2)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Интервал между?"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClrDel1
        '
        Me.lblClrDel1.BackColor = System.Drawing.SystemColors.Control
        Me.lblClrDel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblClrDel1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblClrDel1.Location = New System.Drawing.Point(60, 12)
        Me.lblClrDel1.Margin = New System.Windows.Forms.Padding(3)
        Me.lblClrDel1.Name = "lblClrDel1"
        Me.lblClrDel1.Size = New System.Drawing.Size(167, 20)
        Me.lblClrDel1.TabIndex = 15
        Me.lblClrDel1.Text = "Задержка Цвет 1"
        Me.lblClrDel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClrDel2
        '
        Me.lblClrDel2.BackColor = System.Drawing.SystemColors.Control
        Me.lblClrDel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblClrDel2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblClrDel2.Location = New System.Drawing.Point(60, 64)
        Me.lblClrDel2.Margin = New System.Windows.Forms.Padding(3)
        Me.lblClrDel2.Name = "lblClrDel2"
        Me.lblClrDel2.Size = New System.Drawing.Size(167, 20)
        Me.lblClrDel2.TabIndex = 16
        Me.lblClrDel2.Text = "Задержка Цвет 2"
        Me.lblClrDel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSndDel1
        '
        Me.lblSndDel1.BackColor = System.Drawing.SystemColors.Control
        Me.lblSndDel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSndDel1.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblSndDel1.Location = New System.Drawing.Point(60, 116)
        Me.lblSndDel1.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSndDel1.Name = "lblSndDel1"
        Me.lblSndDel1.Size = New System.Drawing.Size(167, 20)
        Me.lblSndDel1.TabIndex = 17
        Me.lblSndDel1.Text = "Задержка Звук 1"
        Me.lblSndDel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSndDel2
        '
        Me.lblSndDel2.BackColor = System.Drawing.SystemColors.Control
        Me.lblSndDel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblSndDel2.ForeColor = System.Drawing.SystemColors.GrayText
        Me.lblSndDel2.Location = New System.Drawing.Point(60, 168)
        Me.lblSndDel2.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSndDel2.Name = "lblSndDel2"
        Me.lblSndDel2.Size = New System.Drawing.Size(167, 20)
        Me.lblSndDel2.TabIndex = 18
        Me.lblSndDel2.Text = "Задержка Звук 2"
        Me.lblSndDel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmSignal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 276)
        Me.Controls.Add(Me.lblSndDel2)
        Me.Controls.Add(Me.lblSndDel1)
        Me.Controls.Add(Me.lblClrDel2)
        Me.Controls.Add(Me.lblClrDel1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblBetweenSnd)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblBetweenClr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblClrDur1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblSignalVar)
        Me.Controls.Add(Me.lblClrDur2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblSignal)
        Me.Controls.Add(Me.lblSndDur2)
        Me.Controls.Add(Me.lblSndDur1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MinimumSize = New System.Drawing.Size(700, 300)
        Me.Name = "frmSignal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Сигнал"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblClrDur1 As System.Windows.Forms.Label
    Friend WithEvents lblClrDur2 As System.Windows.Forms.Label
    Friend WithEvents lblSndDur1 As System.Windows.Forms.Label
    Friend WithEvents lblSndDur2 As System.Windows.Forms.Label
    Friend WithEvents lblSignal As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSignalVar As System.Windows.Forms.Label
    Friend WithEvents lblBetweenClr As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblBetweenSnd As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblClrDel1 As System.Windows.Forms.Label
    Friend WithEvents lblClrDel2 As System.Windows.Forms.Label
    Friend WithEvents lblSndDel1 As System.Windows.Forms.Label
    Friend WithEvents lblSndDel2 As System.Windows.Forms.Label
End Class
