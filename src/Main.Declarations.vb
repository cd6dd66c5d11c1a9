' Declares part of the main Windows Forms window: menu item fields set up for event handling, a
' two-integer point structure, and three delegate types that each take one argument.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods in this class handle these menu items' events through Handles
    ''' clauses, and assigning a new item moves those handlers to it.
    ''' </summary>
    Friend WithEvents LoadTreeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoopToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AddToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents RemoveToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents GoToMainMenuItem As ToolStripMenuItem
    Friend WithEvents GoToToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PaintPathToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemoteConnectionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemoteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MembershipToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents hashtoolstripmenu As ToolStripMenuItem
    Friend WithEvents IndentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UnindentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ForumToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemMouseClicker As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemVariables As ToolStripMenuItem
    Friend WithEvents PluginsToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' VB structures default to sequential layout, so X and Y are stored as two consecutive 32-bit
    ''' integers, the same shape as a Win32 POINT.
    ''' </summary>
    Public Structure POINTAPI
        Public X As Integer
        Public Y As Integer
    End Structure

    ''' <summary>
    ''' Each delegate wraps a Sub with one parameter of the named type, so a matching method can be
    ''' passed as a typed delegate, for example to Control.Invoke.
    ''' </summary>
    Public Delegate Sub setboolcallback(ByVal bool As Boolean)
    Public Delegate Sub setintcallback(ByVal int As Integer)
    Public Delegate Sub settextcallback(ByVal text As String)
End Class
