Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkSubReg12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubReg11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubReg10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubReg02 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubReg01 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSubReg00 As System.Windows.Forms.CheckBox
    Friend WithEvents lblRegions As System.Windows.Forms.Label
    Friend WithEvents tmrShiftHor As System.Windows.Forms.Timer
    Friend WithEvents chkImage As System.Windows.Forms.CheckBox
    Friend WithEvents vsbMiddleSubRegSize As System.Windows.Forms.VScrollBar
    Friend WithEvents btnImage As System.Windows.Forms.Button
    Friend WithEvents tmrFromTo As System.Windows.Forms.Timer
    Friend WithEvents hsbCenterSubRegSize As System.Windows.Forms.HScrollBar
    Friend WithEvents chkCenterSubReg As System.Windows.Forms.CheckBox
    Friend WithEvents chkMiddleSubReg As System.Windows.Forms.CheckBox
    Friend WithEvents lblColorDuration1 As System.Windows.Forms.Label
    Friend WithEvents lblColorDuration2 As System.Windows.Forms.Label
    Friend WithEvents tmr As System.Windows.Forms.Timer
    Friend WithEvents lblPlus As System.Windows.Forms.Label
    Friend WithEvents mnuShowSignal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnClrDurLER1 As System.Windows.Forms.Button
    Friend WithEvents btnClrDurLER2 As System.Windows.Forms.Button
    Friend WithEvents btnSndDelLER1 As System.Windows.Forms.Button
    Friend WithEvents btnSndDelLER2 As System.Windows.Forms.Button

    Friend WithEvents btnSignalsLER As System.Windows.Forms.Button
    Friend WithEvents btnMinutesLER As System.Windows.Forms.Button
    Friend WithEvents btnSeriesLER As System.Windows.Forms.Button
    Friend WithEvents btnVarsLER As System.Windows.Forms.Button

    Friend WithEvents btnClrDelLER2 As System.Windows.Forms.Button
    Friend WithEvents btnClrDelLER1 As System.Windows.Forms.Button
    Friend WithEvents nudClrDelTo2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudClrDelTo1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSpk1 As System.Windows.Forms.Button
    Friend WithEvents btnSpk2 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnSndDurLER2 As System.Windows.Forms.Button
    Friend WithEvents btnSndDurLER1 As System.Windows.Forms.Button
    Friend WithEvents nudSndDurTo2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSndDurTo1 As System.Windows.Forms.NumericUpDown
End Class
