<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmAbout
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
        lblAbout = New Label()
        btnClose = New Button()
        SuspendLayout()
        ' 
        ' lblAbout
        ' 
        lblAbout.Font = New Font("Arial", 12F, FontStyle.Regular, GraphicsUnit.Point)
        lblAbout.Location = New Point(12, 12)
        lblAbout.Name = "lblAbout"
        lblAbout.Size = New Size(300, 60)
        lblAbout.TabIndex = 0
        ' 
        ' btnClose
        ' 
        btnClose.BackColor = Color.White
        btnClose.FlatStyle = FlatStyle.Flat
        btnClose.Font = New Font("Arial", 12F, FontStyle.Regular, GraphicsUnit.Point)
        btnClose.ForeColor = Color.DarkGreen
        btnClose.Location = New Point(222, 80)
        btnClose.Name = "btnClose"
        btnClose.Size = New Size(90, 40)
        btnClose.TabIndex = 1
        btnClose.Text = "&Close"
        btnClose.UseVisualStyleBackColor = False
        ' 
        ' frmAbout
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        BackColor = Color.White
        ClientSize = New Size(324, 132)
        Controls.Add(btnClose)
        Controls.Add(lblAbout)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmAbout"
        StartPosition = FormStartPosition.CenterParent
        Text = "About"
        ResumeLayout(False)
    End Sub

    Friend WithEvents lblAbout As Label
    Friend WithEvents btnClose As Button
End Class
