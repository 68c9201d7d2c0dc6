' Partial form class that declares the status-strip controls, a loaded flag, the current state and
' a start tick; the constructor runs InitializeComponent and Dispose releases the components
' container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormEditor
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ProgressBar_Status As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents StopButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label_Status As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label_Status2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel_EscToCancel As System.Windows.Forms.ToolStripLabel

    Public FormHasLoaded As Boolean = False

    Public CurrentState As StateEnum = StateEnum.Idle
    ''' <summary>
    ''' Set once per instance, when the field initializers run, from the system millisecond tick
    ''' count.
    ''' </summary>
    Public StartingTime As Integer = My.Computer.Clock.TickCount

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are disposed only on an explicit Dispose call, and only when the
        ' container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
