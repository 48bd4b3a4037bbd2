' Declares the designer-side half of a cleanup form as a partial class: the constructor, disposal,
' control fields and public state that other parts of the same class share. The constructor builds
' the controls before anything else touches them. Dispose releases the designer's component
' container and then the form itself. The public fields at the end hold run state, status codes
' and free-space figures that any code with a reference to the form can read or set.
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports Microsoft.VisualBasic.ApplicationServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class WindowsSystemCleanup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because the control fields below stay Nothing until it
    ''' creates and assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects must not be touched. The container is also checked for Nothing, since it
            ' exists only if the designer added components to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placing this in Finally means the base form is still released even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses elsewhere in this partial class can bind to these controls'
    ''' events. Friend makes the controls reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents lblCleanup5_1 As Label
    Friend WithEvents lblCleanup4_1 As Label
    Friend WithEvents lblCleanup3_1 As Label
    Friend WithEvents lblCleanup2_1 As Label
    Friend WithEvents lblCleanup1_1 As Label
    Friend WithEvents picCleanup5 As PictureBox
    Friend WithEvents picCleanup6 As PictureBox
    Friend WithEvents picCleanup3 As PictureBox
    Friend WithEvents picCleanup4 As PictureBox
    Friend WithEvents picCleanup1 As PictureBox
    Friend WithEvents picCleanup2 As PictureBox
    Friend WithEvents lblVersion As Label
    Friend WithEvents lblStartFreeSpace As Label
    Friend WithEvents lblEndFreeSpace As Label
    Friend WithEvents lblDifferenceFreeSpace As Label
    Friend WithEvents lblUnableToComplete As Label
    Friend WithEvents picUnableToComplete As PictureBox
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents chkCleanup3 As CheckBox
    Friend WithEvents chkCleanup2 As CheckBox
    Friend WithEvents chkCleanup1 As CheckBox
    Friend WithEvents chkCleanup4 As CheckBox
    Friend WithEvents chkCleanup12 As CheckBox
    Friend WithEvents chkCleanup11 As CheckBox
    Friend WithEvents chkCleanup10 As CheckBox
    Friend WithEvents chkCleanup9 As CheckBox
    Friend WithEvents chkCleanup8 As CheckBox
    Friend WithEvents chkCleanup7 As CheckBox
    Friend WithEvents chkCleanup6 As CheckBox
    Friend WithEvents chkCleanup5 As CheckBox
    Friend WithEvents btnSelectAll As Button
    Friend WithEvents btnInvertSelection As Button
    Friend WithEvents btnDeSelectAll As Button
    Friend WithEvents lblNotEnabledToRun As Label
    Friend WithEvents picNotEnabledToRun As PictureBox
    Friend WithEvents PanelSelections As Panel
    Friend WithEvents lblRunningAsAdmin As Label
    Friend WithEvents chkCleanup14 As CheckBox
    Friend WithEvents chkCleanup13 As CheckBox
    Friend WithEvents lblCleanup13_2 As Label
    Friend WithEvents lblCleanup14_2 As Label
    Friend WithEvents lblCleanup14_1 As Label
    Friend WithEvents lblCleanup13_1 As Label
    Friend WithEvents picCleanup13 As PictureBox
    Friend WithEvents picCleanup14 As PictureBox

#Region "Variables"

    ''' <summary>
    ''' These fields are Public, so code outside the form can also change them, not only the form's
    ''' own handlers.
    ''' </summary>
    Public BackgroundProcessName As String
    Public BackgroundProcessNameForLog As String
    Public BackgroundProcessCommand As String
    Public BackgroundProcessArguments As String
    Public ReturnCodeForBackgroundWorker As String
    Public ForcedShutdownOfApplication As Boolean
    Public blnRunning As Boolean
    Public blnShuttingdown As Boolean
    Public MessageStatus As Integer = 0 '0 is null 1 is running 2 is pending 3 is complete
    ''' <summary>
    ''' These are declared as Long rather than Integer, so they can hold values above about 2.1
    ''' billion without overflowing.
    ''' </summary>
    Public StartFreeSpace As Long
    Public EndFreeSpace As Long
    Public DifferenceFreeSpace As Long

#End Region

End Class
