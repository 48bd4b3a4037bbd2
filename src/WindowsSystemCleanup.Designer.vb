Imports System.ComponentModel

Partial Class WindowsSystemCleanup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(WindowsSystemCleanup))
        Panel1 = New Panel()
        btnRunCleanup = New Button()
        btnClose = New Button()
        PictureBox1 = New PictureBox()
        PictureBox4 = New PictureBox()
        pnlMainArea = New Panel()
        PanelSelections = New Panel()
        chkCleanup1 = New CheckBox()
        picCleanup1 = New PictureBox()
        lblCleanup1_1 = New Label()
        lblCleanup1_2 = New Label()
        chkCleanup2 = New CheckBox()
        picCleanup2 = New PictureBox()
        lblCleanup2_1 = New Label()
        lblCleanup2_2 = New Label()
        chkCleanup3 = New CheckBox()
        picCleanup3 = New PictureBox()
        lblCleanup3_1 = New Label()
        lblCleanup3_2 = New Label()
        chkCleanup4 = New CheckBox()
        picCleanup4 = New PictureBox()
        lblCleanup4_1 = New Label()
        lblCleanup4_2 = New Label()
        chkCleanup5 = New CheckBox()
        picCleanup5 = New PictureBox()
        lblCleanup5_1 = New Label()
        lblCleanup5_2 = New Label()
        chkCleanup6 = New CheckBox()
        picCleanup6 = New PictureBox()
        lblCleanup6_1 = New Label()
        lblCleanup6_2 = New Label()
        chkCleanup7 = New CheckBox()
        picCleanup7 = New PictureBox()
        lblCleanup7_1 = New Label()
        lblCleanup7_2 = New Label()
        chkCleanup8 = New CheckBox()
        picCleanup8 = New PictureBox()
        lblCleanup8_1 = New Label()
        lblCleanup8_2 = New Label()
        chkCleanup9 = New CheckBox()
        picCleanup9 = New PictureBox()
        lblCleanup9_1 = New Label()
        lblCleanup9_2 = New Label()
        chkCleanup10 = New CheckBox()
        picCleanup10 = New PictureBox()
        lblCleanup10_1 = New Label()
        lblCleanup10_2 = New Label()
        chkCleanup11 = New CheckBox()
        picCleanup11 = New PictureBox()
        lblCleanup11_1 = New Label()
        lblCleanup11_2 = New Label()
        chkCleanup12 = New CheckBox()
        picCleanup12 = New PictureBox()
        lblCleanup12_1 = New Label()
        lblCleanup12_2 = New Label()
        chkCleanup13 = New CheckBox()
        picCleanup13 = New PictureBox()
        lblCleanup13_1 = New Label()
        lblCleanup13_2 = New Label()
        chkCleanup14 = New CheckBox()
        picCleanup14 = New PictureBox()
        lblCleanup14_1 = New Label()
        lblCleanup14_2 = New Label()
        btnSelectAll = New Button()
        btnDeSelectAll = New Button()
        btnInvertSelection = New Button()
        Panel2 = New Panel()
        picPending = New PictureBox()
        lblPending = New Label()
        picRunning = New PictureBox()
        lblRunning = New Label()
        picComplete = New PictureBox()
        lblComplete = New Label()
        picUnableToComplete = New PictureBox()
        lblUnableToComplete = New Label()
        picNotEnabledToRun = New PictureBox()
        lblNotEnabledToRun = New Label()
        lblStartFreeSpace = New Label()
        lblEndFreeSpace = New Label()
        lblDifferenceFreeSpace = New Label()
        pnlRebootPending = New Panel()
        PictureBox3 = New PictureBox()
        lblRebootPending = New Label()
        lblRunningAsAdmin = New Label()
        btnSystemInformation = New Button()
        btnWinSettings = New Button()
        btnDSRegCmd = New Button()
        btnAbout = New Button()
        Panel3 = New Panel()
        lblMessage = New Label()
        lblVersion = New Label()
        ToolTip = New ToolTip(components)
        Timer = New System.Windows.Forms.Timer(components)
        TimerMessage = New System.Windows.Forms.Timer(components)
        BackgroundWorker = New ComponentModel.BackgroundWorker()
        Panel1.SuspendLayout()
        pnlMainArea.SuspendLayout()
        PanelSelections.SuspendLayout()
        Panel2.SuspendLayout()
        pnlRebootPending.SuspendLayout()
        Panel3.SuspendLayout()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Panel1.BackColor = Color.White
        Panel1.BorderStyle = BorderStyle.Fixed3D
        Panel1.Controls.Add(btnRunCleanup)
        Panel1.Controls.Add(btnClose)
        Panel1.Location = New Point(680, 7)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(210, 91)
        ' 
        ' btnRunCleanup
        ' 
        btnRunCleanup.BackColor = Color.White
        btnRunCleanup.FlatStyle = FlatStyle.Flat
        btnRunCleanup.Font = New Font("Arial", 12F, FontStyle.Regular, GraphicsUnit.Point)
        btnRunCleanup.ForeColor = Color.DarkGreen
        btnRunCleanup.Location = New Point(8, 8)
        btnRunCleanup.Name = "btnRunCleanup"
        btnRunCleanup.Size = New Size(90, 71)
        btnRunCleanup.Text = "&Run Cleanup"
        btnRunCleanup.UseVisualStyleBackColor = False
        ' 
        ' btnClose
        ' 
        btnClose.BackColor = Color.White
        btnClose.FlatStyle = FlatStyle.Flat
        btnClose.Font = New Font("Arial", 12F, FontStyle.Regular, GraphicsUnit.Point)
        btnClose.ForeColor = Color.DarkGreen
        btnClose.Location = New Point(106, 8)
        btnClose.Name = "btnClose"
        btnClose.Size = New Size(90, 71)
        btnClose.Text = "&Close"
        btnClose.UseVisualStyleBackColor = False
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(4, 6)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(300, 89)
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        ' 
        ' PictureBox4
        ' 
        PictureBox4.Image = My.Resources.Resource1.System_Cleanup
        PictureBox4.Location = New Point(314, 6)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New Size(187, 89)
        PictureBox4.SizeMode = PictureBoxSizeMode.Zoom
        ' 
        ' pnlMainArea
        ' 
        pnlMainArea.BackColor = Color.Black
        pnlMainArea.Controls.Add(PanelSelections)
        pnlMainArea.Location = New Point(4, 101)
        pnlMainArea.Name = "pnlMainArea"
        pnlMainArea.Size = New Size(600, 470)
        ' 
        ' PanelSelections
        ' 
        PanelSelections.Controls.Add(chkCleanup1)
        PanelSelections.Controls.Add(picCleanup1)
        PanelSelections.Controls.Add(lblCleanup1_1)
        PanelSelections.Controls.Add(lblCleanup1_2)
        PanelSelections.Controls.Add(chkCleanup2)
        PanelSelections.Controls.Add(picCleanup2)
        PanelSelections.Controls.Add(lblCleanup2_1)
        PanelSelections.Controls.Add(lblCleanup2_2)
        PanelSelections.Controls.Add(chkCleanup3)
        PanelSelections.Controls.Add(picCleanup3)
        PanelSelections.Controls.Add(lblCleanup3_1)
        PanelSelections.Controls.Add(lblCleanup3_2)
        PanelSelections.Controls.Add(chkCleanup4)
        PanelSelections.Controls.Add(picCleanup4)
        PanelSelections.Controls.Add(lblCleanup4_1)
        PanelSelections.Controls.Add(lblCleanup4_2)
        PanelSelections.Controls.Add(chkCleanup5)
        PanelSelections.Controls.Add(picCleanup5)
        PanelSelections.Controls.Add(lblCleanup5_1)
        PanelSelections.Controls.Add(lblCleanup5_2)
        PanelSelections.Controls.Add(chkCleanup6)
        PanelSelections.Controls.Add(picCleanup6)
        PanelSelections.Controls.Add(lblCleanup6_1)
        PanelSelections.Controls.Add(lblCleanup6_2)
        PanelSelections.Controls.Add(chkCleanup7)
        PanelSelections.Controls.Add(picCleanup7)
        PanelSelections.Controls.Add(lblCleanup7_1)
        PanelSelections.Controls.Add(lblCleanup7_2)
        PanelSelections.Controls.Add(chkCleanup8)
        PanelSelections.Controls.Add(picCleanup8)
        PanelSelections.Controls.Add(lblCleanup8_1)
        PanelSelections.Controls.Add(lblCleanup8_2)
        PanelSelections.Controls.Add(chkCleanup9)
        PanelSelections.Controls.Add(picCleanup9)
        PanelSelections.Controls.Add(lblCleanup9_1)
        PanelSelections.Controls.Add(lblCleanup9_2)
        PanelSelections.Controls.Add(chkCleanup10)
        PanelSelections.Controls.Add(picCleanup10)
        PanelSelections.Controls.Add(lblCleanup10_1)
        PanelSelections.Controls.Add(lblCleanup10_2)
        PanelSelections.Controls.Add(chkCleanup11)
        PanelSelections.Controls.Add(picCleanup11)
        PanelSelections.Controls.Add(lblCleanup11_1)
        PanelSelections.Controls.Add(lblCleanup11_2)
        PanelSelections.Controls.Add(chkCleanup12)
        PanelSelections.Controls.Add(picCleanup12)
        PanelSelections.Controls.Add(lblCleanup12_1)
        PanelSelections.Controls.Add(lblCleanup12_2)
        PanelSelections.Controls.Add(chkCleanup13)
        PanelSelections.Controls.Add(picCleanup13)
        PanelSelections.Controls.Add(lblCleanup13_1)
        PanelSelections.Controls.Add(lblCleanup13_2)
        PanelSelections.Controls.Add(chkCleanup14)
        PanelSelections.Controls.Add(picCleanup14)
        PanelSelections.Controls.Add(lblCleanup14_1)
        PanelSelections.Controls.Add(lblCleanup14_2)
        PanelSelections.Dock = DockStyle.Fill
        PanelSelections.Font = New Font("Arial", 10F, FontStyle.Regular, GraphicsUnit.Point)
        PanelSelections.Name = "PanelSelections"
        ' 
        ' chkCleanup1
        ' 
        chkCleanup1.Location = New Point(8, 10)
        chkCleanup1.Name = "chkCleanup1"
        chkCleanup1.Size = New Size(16, 16)
        ' 
        ' picCleanup1
        ' 
        picCleanup1.Location = New Point(30, 10)
        picCleanup1.Name = "picCleanup1"
        picCleanup1.Size = New Size(16, 16)
        ' 
        ' lblCleanup1_1
        ' 
        lblCleanup1_1.Location = New Point(56, 8)
        lblCleanup1_1.Name = "lblCleanup1_1"
        lblCleanup1_1.Size = New Size(220, 20)
        lblCleanup1_1.Text = "Disk Cleanup"
        ' 
        ' lblCleanup1_2
        ' 
        lblCleanup1_2.Location = New Point(280, 8)
        lblCleanup1_2.Name = "lblCleanup1_2"
        lblCleanup1_2.Size = New Size(310, 20)
        lblCleanup1_2.Text = "Windows Disk Cleanup on drive C:"
        ' 
        ' chkCleanup2
        ' 
        chkCleanup2.Location = New Point(8, 43)
        chkCleanup2.Name = "chkCleanup2"
        chkCleanup2.Size = New Size(16, 16)
        ' 
        ' picCleanup2
        ' 
        picCleanup2.Location = New Point(30, 43)
        picCleanup2.Name = "picCleanup2"
        picCleanup2.Size = New Size(16, 16)
        ' 
        ' lblCleanup2_1
        ' 
        lblCleanup2_1.Location = New Point(56, 41)
        lblCleanup2_1.Name = "lblCleanup2_1"
        lblCleanup2_1.Size = New Size(220, 20)
        lblCleanup2_1.Text = "Temporary Files"
        ' 
        ' lblCleanup2_2
        ' 
        lblCleanup2_2.Location = New Point(280, 41)
        lblCleanup2_2.Name = "lblCleanup2_2"
        lblCleanup2_2.Size = New Size(310, 20)
        lblCleanup2_2.Text = "Deletes your temporary files"
        ' 
        ' chkCleanup3
        ' 
        chkCleanup3.Location = New Point(8, 76)
        chkCleanup3.Name = "chkCleanup3"
        chkCleanup3.Size = New Size(16, 16)
        ' 
        ' picCleanup3
        ' 
        picCleanup3.Location = New Point(30, 76)
        picCleanup3.Name = "picCleanup3"
        picCleanup3.Size = New Size(16, 16)
        ' 
        ' lblCleanup3_1
        ' 
        lblCleanup3_1.Location = New Point(56, 74)
        lblCleanup3_1.Name = "lblCleanup3_1"
        lblCleanup3_1.Size = New Size(220, 20)
        lblCleanup3_1.Text = "Windows Temporary Files"
        ' 
        ' lblCleanup3_2
        ' 
        lblCleanup3_2.Location = New Point(280, 74)
        lblCleanup3_2.Name = "lblCleanup3_2"
        lblCleanup3_2.Size = New Size(310, 20)
        lblCleanup3_2.Text = "Deletes the files in Windows\Temp"
        ' 
        ' chkCleanup4
        ' 
        chkCleanup4.Location = New Point(8, 109)
        chkCleanup4.Name = "chkCleanup4"
        chkCleanup4.Size = New Size(16, 16)
        ' 
        ' picCleanup4
        ' 
        picCleanup4.Location = New Point(30, 109)
        picCleanup4.Name = "picCleanup4"
        picCleanup4.Size = New Size(16, 16)
        ' 
        ' lblCleanup4_1
        ' 
        lblCleanup4_1.Location = New Point(56, 107)
        lblCleanup4_1.Name = "lblCleanup4_1"
        lblCleanup4_1.Size = New Size(220, 20)
        lblCleanup4_1.Text = "Prefetch Files"
        ' 
        ' lblCleanup4_2
        ' 
        lblCleanup4_2.Location = New Point(280, 107)
        lblCleanup4_2.Name = "lblCleanup4_2"
        lblCleanup4_2.Size = New Size(310, 20)
        lblCleanup4_2.Text = "Deletes the files in Windows\Prefetch"
        ' 
        ' chkCleanup5
        ' 
        chkCleanup5.Location = New Point(8, 142)
        chkCleanup5.Name = "chkCleanup5"
        chkCleanup5.Size = New Size(16, 16)
        ' 
        ' picCleanup5
        ' 
        picCleanup5.Location = New Point(30, 142)
        picCleanup5.Name = "picCleanup5"
        picCleanup5.Size = New Size(16, 16)
        ' 
        ' lblCleanup5_1
        ' 
        lblCleanup5_1.Location = New Point(56, 140)
        lblCleanup5_1.Name = "lblCleanup5_1"
        lblCleanup5_1.Size = New Size(220, 20)
        lblCleanup5_1.Text = "Windows Update Downloads"
        ' 
        ' lblCleanup5_2
        ' 
        lblCleanup5_2.Location = New Point(280, 140)
        lblCleanup5_2.Name = "lblCleanup5_2"
        lblCleanup5_2.Size = New Size(310, 20)
        lblCleanup5_2.Text = "Deletes downloaded update files"
        ' 
        ' chkCleanup6
        ' 
        chkCleanup6.Location = New Point(8, 175)
        chkCleanup6.Name = "chkCleanup6"
        chkCleanup6.Size = New Size(16, 16)
        ' 
        ' picCleanup6
        ' 
        picCleanup6.Location = New Point(30, 175)
        picCleanup6.Name = "picCleanup6"
        picCleanup6.Size = New Size(16, 16)
        ' 
        ' lblCleanup6_1
        ' 
        lblCleanup6_1.Location = New Point(56, 173)
        lblCleanup6_1.Name = "lblCleanup6_1"
        lblCleanup6_1.Size = New Size(220, 20)
        lblCleanup6_1.Text = "Recycle Bin"
        ' 
        ' lblCleanup6_2
        ' 
        lblCleanup6_2.Location = New Point(280, 173)
        lblCleanup6_2.Name = "lblCleanup6_2"
        lblCleanup6_2.Size = New Size(310, 20)
        lblCleanup6_2.Text = "Empties the Recycle Bin"
        ' 
        ' chkCleanup7
        ' 
        chkCleanup7.Location = New Point(8, 208)
        chkCleanup7.Name = "chkCleanup7"
        chkCleanup7.Size = New Size(16, 16)
        ' 
        ' picCleanup7
        ' 
        picCleanup7.Location = New Point(30, 208)
        picCleanup7.Name = "picCleanup7"
        picCleanup7.Size = New Size(16, 16)
        ' 
        ' lblCleanup7_1
        ' 
        lblCleanup7_1.Location = New Point(56, 206)
        lblCleanup7_1.Name = "lblCleanup7_1"
        lblCleanup7_1.Size = New Size(220, 20)
        lblCleanup7_1.Text = "Delivery Optimization Cache"
        ' 
        ' lblCleanup7_2
        ' 
        lblCleanup7_2.Location = New Point(280, 206)
        lblCleanup7_2.Name = "lblCleanup7_2"
        lblCleanup7_2.Size = New Size(310, 20)
        lblCleanup7_2.Text = "Deletes the Delivery Optimization cache"
        ' 
        ' chkCleanup8
        ' 
        chkCleanup8.Location = New Point(8, 241)
        chkCleanup8.Name = "chkCleanup8"
        chkCleanup8.Size = New Size(16, 16)
        ' 
        ' picCleanup8
        ' 
        picCleanup8.Location = New Point(30, 241)
        picCleanup8.Name = "picCleanup8"
        picCleanup8.Size = New Size(16, 16)
        ' 
        ' lblCleanup8_1
        ' 
        lblCleanup8_1.Location = New Point(56, 239)
        lblCleanup8_1.Name = "lblCleanup8_1"
        lblCleanup8_1.Size = New Size(220, 20)
        lblCleanup8_1.Text = "DNS Cache"
        ' 
        ' lblCleanup8_2
        ' 
        lblCleanup8_2.Location = New Point(280, 239)
        lblCleanup8_2.Name = "lblCleanup8_2"
        lblCleanup8_2.Size = New Size(310, 20)
        lblCleanup8_2.Text = "Flushes the DNS resolver cache"
        ' 
        ' chkCleanup9
        ' 
        chkCleanup9.Location = New Point(8, 274)
        chkCleanup9.Name = "chkCleanup9"
        chkCleanup9.Size = New Size(16, 16)
        ' 
        ' picCleanup9
        ' 
        picCleanup9.Location = New Point(30, 274)
        picCleanup9.Name = "picCleanup9"
        picCleanup9.Size = New Size(16, 16)
        ' 
        ' lblCleanup9_1
        ' 
        lblCleanup9_1.Location = New Point(56, 272)
        lblCleanup9_1.Name = "lblCleanup9_1"
        lblCleanup9_1.Size = New Size(220, 20)
        lblCleanup9_1.Text = "Component Store Cleanup"
        ' 
        ' lblCleanup9_2
        ' 
        lblCleanup9_2.Location = New Point(280, 272)
        lblCleanup9_2.Name = "lblCleanup9_2"
        lblCleanup9_2.Size = New Size(310, 20)
        lblCleanup9_2.Text = "Removes superseded Windows components"
        ' 
        ' chkCleanup10
        ' 
        chkCleanup10.Location = New Point(8, 307)
        chkCleanup10.Name = "chkCleanup10"
        chkCleanup10.Size = New Size(16, 16)
        ' 
        ' picCleanup10
        ' 
        picCleanup10.Location = New Point(30, 307)
        picCleanup10.Name = "picCleanup10"
        picCleanup10.Size = New Size(16, 16)
        ' 
        ' lblCleanup10_1
        ' 
        lblCleanup10_1.Location = New Point(56, 305)
        lblCleanup10_1.Name = "lblCleanup10_1"
        lblCleanup10_1.Size = New Size(220, 20)
        lblCleanup10_1.Text = "Component Store Reset"
        ' 
        ' lblCleanup10_2
        ' 
        lblCleanup10_2.Location = New Point(280, 305)
        lblCleanup10_2.Name = "lblCleanup10_2"
        lblCleanup10_2.Size = New Size(310, 20)
        lblCleanup10_2.Text = "Removes superseded components for good"
        ' 
        ' chkCleanup11
        ' 
        chkCleanup11.Location = New Point(8, 340)
        chkCleanup11.Name = "chkCleanup11"
        chkCleanup11.Size = New Size(16, 16)
        ' 
        ' picCleanup11
        ' 
        picCleanup11.Location = New Point(30, 340)
        picCleanup11.Name = "picCleanup11"
        picCleanup11.Size = New Size(16, 16)
        ' 
        ' lblCleanup11_1
        ' 
        lblCleanup11_1.Location = New Point(56, 338)
        lblCleanup11_1.Name = "lblCleanup11_1"
        lblCleanup11_1.Size = New Size(220, 20)
        lblCleanup11_1.Text = "Restore Image Health"
        ' 
        ' lblCleanup11_2
        ' 
        lblCleanup11_2.Location = New Point(280, 338)
        lblCleanup11_2.Name = "lblCleanup11_2"
        lblCleanup11_2.Size = New Size(310, 20)
        lblCleanup11_2.Text = "Repairs the Windows image"
        ' 
        ' chkCleanup12
        ' 
        chkCleanup12.Location = New Point(8, 373)
        chkCleanup12.Name = "chkCleanup12"
        chkCleanup12.Size = New Size(16, 16)
        ' 
        ' picCleanup12
        ' 
        picCleanup12.Location = New Point(30, 373)
        picCleanup12.Name = "picCleanup12"
        picCleanup12.Size = New Size(16, 16)
        ' 
        ' lblCleanup12_1
        ' 
        lblCleanup12_1.Location = New Point(56, 371)
        lblCleanup12_1.Name = "lblCleanup12_1"
        lblCleanup12_1.Size = New Size(220, 20)
        lblCleanup12_1.Text = "System File Checker"
        ' 
        ' lblCleanup12_2
        ' 
        lblCleanup12_2.Location = New Point(280, 371)
        lblCleanup12_2.Name = "lblCleanup12_2"
        lblCleanup12_2.Size = New Size(310, 20)
        lblCleanup12_2.Text = "Scans and repairs system files"
        ' 
        ' chkCleanup13
        ' 
        chkCleanup13.Location = New Point(8, 406)
        chkCleanup13.Name = "chkCleanup13"
        chkCleanup13.Size = New Size(16, 16)
        ' 
        ' picCleanup13
        ' 
        picCleanup13.Location = New Point(30, 406)
        picCleanup13.Name = "picCleanup13"
        picCleanup13.Size = New Size(16, 16)
        ' 
        ' lblCleanup13_1
        ' 
        lblCleanup13_1.Location = New Point(56, 404)
        lblCleanup13_1.Name = "lblCleanup13_1"
        lblCleanup13_1.Size = New Size(220, 20)
        lblCleanup13_1.Text = "Check Disk"
        ' 
        ' lblCleanup13_2
        ' 
        lblCleanup13_2.Location = New Point(280, 404)
        lblCleanup13_2.Name = "lblCleanup13_2"
        lblCleanup13_2.Size = New Size(310, 20)
        lblCleanup13_2.Text = "Scans drive C: for errors"
        ' 
        ' chkCleanup14
        ' 
        chkCleanup14.Location = New Point(8, 439)
        chkCleanup14.Name = "chkCleanup14"
        chkCleanup14.Size = New Size(16, 16)
        ' 
        ' picCleanup14
        ' 
        picCleanup14.Location = New Point(30, 439)
        picCleanup14.Name = "picCleanup14"
        picCleanup14.Size = New Size(16, 16)
        ' 
        ' lblCleanup14_1
        ' 
        lblCleanup14_1.Location = New Point(56, 437)
        lblCleanup14_1.Name = "lblCleanup14_1"
        lblCleanup14_1.Size = New Size(220, 20)
        lblCleanup14_1.Text = "Optimise Drive"
        ' 
        ' lblCleanup14_2
        ' 
        lblCleanup14_2.Location = New Point(280, 437)
        lblCleanup14_2.Name = "lblCleanup14_2"
        lblCleanup14_2.Size = New Size(310, 20)
        lblCleanup14_2.Text = "Optimises drive C:"
        ' 
        ' btnSelectAll
        ' 
        btnSelectAll.Location = New Point(612, 101)
        btnSelectAll.Name = "btnSelectAll"
        btnSelectAll.Size = New Size(136, 34)
        btnSelectAll.Text = "Select &All"
        ' 
        ' btnDeSelectAll
        ' 
        btnDeSelectAll.Location = New Point(754, 101)
        btnDeSelectAll.Name = "btnDeSelectAll"
        btnDeSelectAll.Size = New Size(136, 34)
        btnDeSelectAll.Text = "&Deselect All"
        ' 
        ' btnInvertSelection
        ' 
        btnInvertSelection.Location = New Point(612, 141)
        btnInvertSelection.Name = "btnInvertSelection"
        btnInvertSelection.Size = New Size(278, 34)
        btnInvertSelection.Text = "&Invert Selection"
        ' 
        ' Panel2
        ' 
        Panel2.Controls.Add(picPending)
        Panel2.Controls.Add(lblPending)
        Panel2.Controls.Add(picRunning)
        Panel2.Controls.Add(lblRunning)
        Panel2.Controls.Add(picComplete)
        Panel2.Controls.Add(lblComplete)
        Panel2.Controls.Add(picUnableToComplete)
        Panel2.Controls.Add(lblUnableToComplete)
        Panel2.Controls.Add(picNotEnabledToRun)
        Panel2.Controls.Add(lblNotEnabledToRun)
        Panel2.Location = New Point(612, 181)
        Panel2.Name = "Panel2"
        Panel2.Size = New Size(278, 160)
        ' 
        ' picPending
        ' 
        picPending.Image = My.Resources.Resource1.Yellow_Dot
        picPending.Location = New Point(8, 10)
        picPending.Name = "picPending"
        picPending.Size = New Size(16, 16)
        ' 
        ' lblPending
        ' 
        lblPending.Location = New Point(34, 8)
        lblPending.Name = "lblPending"
        lblPending.Size = New Size(230, 20)
        lblPending.Text = "Pending"
        ' 
        ' picRunning
        ' 
        picRunning.Image = My.Resources.Resource1.Blue_Dot
        picRunning.Location = New Point(8, 39)
        picRunning.Name = "picRunning"
        picRunning.Size = New Size(16, 16)
        ' 
        ' lblRunning
        ' 
        lblRunning.Location = New Point(34, 37)
        lblRunning.Name = "lblRunning"
        lblRunning.Size = New Size(230, 20)
        lblRunning.Text = "Running"
        ' 
        ' picComplete
        ' 
        picComplete.Image = My.Resources.Resource1.Green_Dot
        picComplete.Location = New Point(8, 68)
        picComplete.Name = "picComplete"
        picComplete.Size = New Size(16, 16)
        ' 
        ' lblComplete
        ' 
        lblComplete.Location = New Point(34, 66)
        lblComplete.Name = "lblComplete"
        lblComplete.Size = New Size(230, 20)
        lblComplete.Text = "Complete"
        ' 
        ' picUnableToComplete
        ' 
        picUnableToComplete.Image = My.Resources.Resource1.Red_Dot
        picUnableToComplete.Location = New Point(8, 97)
        picUnableToComplete.Name = "picUnableToComplete"
        picUnableToComplete.Size = New Size(16, 16)
        ' 
        ' lblUnableToComplete
        ' 
        lblUnableToComplete.Location = New Point(34, 95)
        lblUnableToComplete.Name = "lblUnableToComplete"
        lblUnableToComplete.Size = New Size(230, 20)
        lblUnableToComplete.Text = "Unable to complete"
        ' 
        ' picNotEnabledToRun
        ' 
        picNotEnabledToRun.Image = My.Resources.Resource1.Gray_Dot
        picNotEnabledToRun.Location = New Point(8, 126)
        picNotEnabledToRun.Name = "picNotEnabledToRun"
        picNotEnabledToRun.Size = New Size(16, 16)
        ' 
        ' lblNotEnabledToRun
        ' 
        lblNotEnabledToRun.Location = New Point(34, 124)
        lblNotEnabledToRun.Name = "lblNotEnabledToRun"
        lblNotEnabledToRun.Size = New Size(230, 20)
        lblNotEnabledToRun.Text = "Not enabled to run"
        ' 
        ' lblStartFreeSpace
        ' 
        lblStartFreeSpace.Location = New Point(612, 349)
        lblStartFreeSpace.Name = "lblStartFreeSpace"
        lblStartFreeSpace.Size = New Size(278, 20)
        lblStartFreeSpace.Text = "Start Free Space:"
        ' 
        ' lblEndFreeSpace
        ' 
        lblEndFreeSpace.Location = New Point(612, 371)
        lblEndFreeSpace.Name = "lblEndFreeSpace"
        lblEndFreeSpace.Size = New Size(278, 20)
        lblEndFreeSpace.Text = "End Free Space:"
        ' 
        ' lblDifferenceFreeSpace
        ' 
        lblDifferenceFreeSpace.Location = New Point(612, 393)
        lblDifferenceFreeSpace.Name = "lblDifferenceFreeSpace"
        lblDifferenceFreeSpace.Size = New Size(278, 20)
        lblDifferenceFreeSpace.Text = "Space Recovered:"
        ' 
        ' pnlRebootPending
        ' 
        pnlRebootPending.Controls.Add(PictureBox3)
        pnlRebootPending.Controls.Add(lblRebootPending)
        pnlRebootPending.Location = New Point(612, 419)
        pnlRebootPending.Name = "pnlRebootPending"
        pnlRebootPending.Size = New Size(278, 50)
        pnlRebootPending.Visible = False
        ' 
        ' PictureBox3
        ' 
        PictureBox3.Image = My.Resources.Resource1.Red_Dot
        PictureBox3.Location = New Point(8, 16)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New Size(16, 16)
        ' 
        ' lblRebootPending
        ' 
        lblRebootPending.ForeColor = Color.Red
        lblRebootPending.Location = New Point(34, 6)
        lblRebootPending.Name = "lblRebootPending"
        lblRebootPending.Size = New Size(236, 36)
        lblRebootPending.Text = "A restart of Windows is pending"
        ' 
        ' lblRunningAsAdmin
        ' 
        lblRunningAsAdmin.Location = New Point(612, 475)
        lblRunningAsAdmin.Name = "lblRunningAsAdmin"
        lblRunningAsAdmin.Size = New Size(278, 20)
        ' 
        ' btnSystemInformation
        ' 
        btnSystemInformation.Location = New Point(612, 501)
        btnSystemInformation.Name = "btnSystemInformation"
        btnSystemInformation.Size = New Size(136, 34)
        btnSystemInformation.Text = "System &Information"
        ' 
        ' btnWinSettings
        ' 
        btnWinSettings.Location = New Point(754, 501)
        btnWinSettings.Name = "btnWinSettings"
        btnWinSettings.Size = New Size(136, 34)
        btnWinSettings.Text = "Windows &Settings"
        ' 
        ' btnDSRegCmd
        ' 
        btnDSRegCmd.Location = New Point(612, 541)
        btnDSRegCmd.Name = "btnDSRegCmd"
        btnDSRegCmd.Size = New Size(136, 34)
        btnDSRegCmd.Text = "DSReg&Cmd"
        ' 
        ' btnAbout
        ' 
        btnAbout.Location = New Point(754, 541)
        btnAbout.Name = "btnAbout"
        btnAbout.Size = New Size(136, 34)
        btnAbout.Text = "A&bout"
        ' 
        ' Panel3
        ' 
        Panel3.Controls.Add(lblMessage)
        Panel3.Location = New Point(4, 577)
        Panel3.Name = "Panel3"
        Panel3.Size = New Size(600, 30)
        ' 
        ' lblMessage
        ' 
        lblMessage.Location = New Point(4, 4)
        lblMessage.Name = "lblMessage"
        lblMessage.Size = New Size(588, 20)
        ' 
        ' lblVersion
        ' 
        lblVersion.Location = New Point(4, 613)
        lblVersion.Name = "lblVersion"
        lblVersion.Size = New Size(600, 20)
        ' 
        ' Timer
        ' 
        Timer.Interval = 500
        ' 
        ' TimerMessage
        ' 
        TimerMessage.Interval = 500
        ' 
        ' WindowsSystemCleanup
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.White
        ClientSize = New Size(894, 640)
        Controls.Add(Panel1)
        Controls.Add(PictureBox1)
        Controls.Add(PictureBox4)
        Controls.Add(pnlMainArea)
        Controls.Add(btnSelectAll)
        Controls.Add(btnDeSelectAll)
        Controls.Add(btnInvertSelection)
        Controls.Add(Panel2)
        Controls.Add(lblStartFreeSpace)
        Controls.Add(lblEndFreeSpace)
        Controls.Add(lblDifferenceFreeSpace)
        Controls.Add(pnlRebootPending)
        Controls.Add(lblRunningAsAdmin)
        Controls.Add(btnSystemInformation)
        Controls.Add(btnWinSettings)
        Controls.Add(btnDSRegCmd)
        Controls.Add(btnAbout)
        Controls.Add(Panel3)
        Controls.Add(lblVersion)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximizeBox = False
        Name = "WindowsSystemCleanup"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Windows System Cleanup"
        Panel1.ResumeLayout(False)
        pnlMainArea.ResumeLayout(False)
        PanelSelections.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        pnlRebootPending.ResumeLayout(False)
        Panel3.ResumeLayout(False)
        ResumeLayout(False)
    End Sub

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
