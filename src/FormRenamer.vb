<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormRenamer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts False on every new instance; nothing in this file sets it to True.
    ''' </summary>
    Public FormHasLoaded As Boolean = False
    ''' <summary>
    ''' Every new instance starts in the Idle state.
    ''' </summary>
    Public CurrentState As StateEnum = StateEnum.Idle

    ''' <summary>
    ''' Captured when the form is constructed, before InitializeComponent runs, as milliseconds
    ''' since Windows started. The value is an Integer and wraps past Int32.MaxValue after about
    ''' 24.9 days of uptime. Elapsed time is a difference of two readings, e.g. 125500 - 120000 =
    ''' 5500 ms.
    ''' </summary>
    Public StartingTime As Integer = My.Computer.Clock.TickCount

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' MyBase.New must come first. VB runs the field initializers above only after the base
    ''' constructor returns, so StartingTime is read at that point.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' This is True only for an explicit Dispose call and False when running from the
        ' finalizer. Managed components are released only in the True case.
        If disposing Then
            ' The designer only creates the container when a component needs it, so it may be
            ' Nothing here.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not disposing is True, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents OpenSourceFolderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox_UseWildcards As System.Windows.Forms.CheckBox
#End Region

End Class
