Imports System.ComponentModel

Partial Class WindowsSystemCleanup
    Inherits System.Windows.Forms.Form

    Friend WithEvents BackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents TimerMessage As System.Windows.Forms.Timer
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents btnWinSettings As Button
    Friend WithEvents btnDSRegCmd As Button
    Friend WithEvents btnAbout As Button
    Friend WithEvents pnlRebootPending As Panel
    Friend WithEvents lblRebootPending As Label
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents btnSystemInformation As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lblPending As Label
    Friend WithEvents lblComplete As Label
    Friend WithEvents lblRunning As Label
    Friend WithEvents picPending As PictureBox
    Friend WithEvents picComplete As PictureBox
    Friend WithEvents picRunning As PictureBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblMessage As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnRunCleanup As Button
    Friend WithEvents btnClose As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents pnlMainArea As Panel
    Friend WithEvents lblCleanup12_2 As Label
    Friend WithEvents lblCleanup11_2 As Label
    Friend WithEvents lblCleanup10_2 As Label
    Friend WithEvents lblCleanup9_2 As Label
    Friend WithEvents lblCleanup8_2 As Label
    Friend WithEvents lblCleanup7_2 As Label
    Friend WithEvents lblCleanup12_1 As Label
    Friend WithEvents lblCleanup11_1 As Label
    Friend WithEvents lblCleanup10_1 As Label
    Friend WithEvents lblCleanup9_1 As Label
    Friend WithEvents lblCleanup8_1 As Label
    Friend WithEvents lblCleanup7_1 As Label
    Friend WithEvents picCleanup12 As PictureBox
    Friend WithEvents picCleanup10 As PictureBox
    Friend WithEvents picCleanup11 As PictureBox
    Friend WithEvents picCleanup8 As PictureBox
    Friend WithEvents picCleanup9 As PictureBox
    Friend WithEvents picCleanup7 As PictureBox
    Friend WithEvents lblCleanup5_2 As Label
    Friend WithEvents lblCleanup6_2 As Label
    Friend WithEvents lblCleanup3_2 As Label
    Friend WithEvents lblCleanup1_2 As Label
    Friend WithEvents lblCleanup4_2 As Label
    Friend WithEvents lblCleanup2_2 As Label
    Friend WithEvents lblCleanup6_1 As Label
End Class
