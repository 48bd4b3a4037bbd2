<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDSRegCmdInfo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmDSRegCmdInfo))
        Panel1 = New Panel()
        btnClose = New Button()
        PictureBox4 = New PictureBox()
        PictureBox1 = New PictureBox()
        txtDSRegCmdInfo = New TextBox()
        Panel1.SuspendLayout()
        CType(PictureBox4, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' Panel1
        ' 
        Panel1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Panel1.BackColor = Color.White
        Panel1.BorderStyle = BorderStyle.Fixed3D
        Panel1.Controls.Add(btnClose)
        Panel1.ForeColor = SystemColors.ControlText
        Panel1.Location = New Point(732, 7)
        Panel1.Name = "Panel1"
        Panel1.Size = New Size(110, 91)
        Panel1.TabIndex = 61
        ' 
        ' btnClose
        ' 
        btnClose.BackColor = Color.White
        btnClose.FlatStyle = FlatStyle.Flat
        btnClose.Font = New Font("Arial", 12F, FontStyle.Regular, GraphicsUnit.Point)
        btnClose.ForeColor = Color.DarkGreen
        btnClose.Location = New Point(8, 8)
        btnClose.Name = "btnClose"
        btnClose.Size = New Size(90, 71)
        btnClose.TabIndex = 3
        btnClose.Text = "&Close"
        btnClose.UseVisualStyleBackColor = False
        ' 
        ' PictureBox4
        ' 
        PictureBox4.BackColor = Color.White
        PictureBox4.Image = My.Resources.Resource1.System_Cleanup
        PictureBox4.Location = New Point(314, 6)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New Size(187, 89)
        PictureBox4.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox4.TabIndex = 70
        PictureBox4.TabStop = False
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(4, 6)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(300, 89)
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        PictureBox1.TabIndex = 69
        PictureBox1.TabStop = False
        ' 
        ' txtDSRegCmdInfo
        ' 
        txtDSRegCmdInfo.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        txtDSRegCmdInfo.BackColor = Color.Black
        txtDSRegCmdInfo.Font = New Font("Courier New", 12F, FontStyle.Bold, GraphicsUnit.Point)
        txtDSRegCmdInfo.ForeColor = Color.Lime
        txtDSRegCmdInfo.Location = New Point(0, 101)
        txtDSRegCmdInfo.Multiline = True
        txtDSRegCmdInfo.Name = "txtDSRegCmdInfo"
        txtDSRegCmdInfo.ScrollBars = ScrollBars.Vertical
        txtDSRegCmdInfo.Size = New Size(846, 424)
        txtDSRegCmdInfo.TabIndex = 71
        ' 
        ' frmDSRegCmdInfo
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.White
        ClientSize = New Size(846, 525)
        Controls.Add(txtDSRegCmdInfo)
        Controls.Add(PictureBox4)
        Controls.Add(PictureBox1)
        Controls.Add(Panel1)
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MinimizeBox = False
        Name = "frmDSRegCmdInfo"
        StartPosition = FormStartPosition.CenterScreen
        Text = "DSRegCmd Status"
        Panel1.ResumeLayout(False)
        CType(PictureBox4, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnClose As Button
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents txtDSRegCmdInfo As TextBox
End Class
