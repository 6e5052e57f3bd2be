Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents nudClrDelFrom2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudClrDelFrom1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents tmrColorDuration2 As System.Windows.Forms.Timer
    Friend WithEvents tmrColorDelay1 As System.Windows.Forms.Timer
    Friend WithEvents tmrColorDelay2 As System.Windows.Forms.Timer
    Friend WithEvents gbRegions As System.Windows.Forms.GroupBox
    Friend WithEvents tlpRegsSignal As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents picSubReg12 As System.Windows.Forms.PictureBox
    Friend WithEvents picSubReg02 As System.Windows.Forms.PictureBox
    Friend WithEvents picSubReg10 As System.Windows.Forms.PictureBox
    Friend WithEvents rbReg1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbReg2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbReg3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbReg4 As System.Windows.Forms.RadioButton
    Friend WithEvents nudClrDurTo2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudClrDurTo1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbVar As System.Windows.Forms.ComboBox
    Friend WithEvents lblEnd As System.Windows.Forms.Label
    Friend WithEvents mnuCmd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCmdStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCmdStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents picSubReg11 As System.Windows.Forms.PictureBox
    Friend WithEvents picSubReg01 As System.Windows.Forms.PictureBox
    Friend WithEvents nudSeriesTo As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSignalsTo As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMinutesTo As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbSignalFlash As System.Windows.Forms.RadioButton
    Friend WithEvents rbSignalSize As System.Windows.Forms.RadioButton
    Friend WithEvents gbSignalType As System.Windows.Forms.GroupBox
    Friend WithEvents lblProcTo As System.Windows.Forms.Label
    Friend WithEvents lblSizeTo As System.Windows.Forms.Label
    Friend WithEvents lblSizeFrom As System.Windows.Forms.Label
    Friend WithEvents nudSizeTo As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSizeFrom As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblProcFrom As System.Windows.Forms.Label
    Friend WithEvents nudSndDelTo1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSndDelTo2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbVars As System.Windows.Forms.GroupBox
    Friend WithEvents nudVarTo As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudVarFrom As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkContinueExercises As System.Windows.Forms.CheckBox
    Friend WithEvents pnlRegions As System.Windows.Forms.Panel
    Friend WithEvents tlpRegions As System.Windows.Forms.TableLayoutPanel

End Class
