' Part of an exam question form: it declares the form's controls, which include answer panels,
' audio buttons, a playback toolbar with a reading-speed menu and a player timer, and it holds a
' low-level keyboard hook callback. The callback reads each key event from unmanaged memory, tests
' its key code, and then hands the event on through CallNextHookEx using the handle kept in
' hookHandle.
Imports System.Runtime.InteropServices

Partial Public Class frmDomande
    Inherits System.Windows.Forms.Form

    Friend WithEvents htxtRisp2 As System.Windows.Forms.HtmlPanel
    Friend WithEvents htxtRisp1 As System.Windows.Forms.HtmlPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpNumDomande As System.Windows.Forms.GroupBox
    Friend WithEvents btnCalcolatrice As System.Windows.Forms.Button
    Friend WithEvents htxtRisp4 As System.Windows.Forms.HtmlPanel
    Friend WithEvents btnRisp4 As System.Windows.Forms.Button
    Friend WithEvents picFotoExt As System.Windows.Forms.PictureBox
    Friend WithEvents lblQRcodeCredenziali As System.Windows.Forms.Label
    Friend WithEvents picQRCodeCredenziali As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblTempoTotaleProva As System.Windows.Forms.Label
    Friend WithEvents lblAlertTempoMax As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnAudioRisp1 As System.Windows.Forms.Button
    Friend WithEvents btnAudioRisp4 As System.Windows.Forms.Button
    Friend WithEvents btnAudioRisp3 As System.Windows.Forms.Button
    Friend WithEvents btnAudioRisp2 As System.Windows.Forms.Button
    Friend WithEvents btnAudioDomanda As System.Windows.Forms.Button
    ''' <summary>
    ''' The toolstrip holds five transport buttons (back, listen, pause, stop, forward) and the
    ''' reading-speed drop-down.
    ''' </summary>
    Friend WithEvents tsAudio As System.Windows.Forms.ToolStrip
    Friend WithEvents tlsbArretra As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlsbAcolta As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlsbPausa As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlsbStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents tlsbAvanza As System.Windows.Forms.ToolStripButton
    Friend WithEvents tmrPlayer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Offers five speeds, from very slow to very fast, as separate menu items.
    ''' </summary>
    Friend WithEvents tsddbVelocitaLettura As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MoltoLentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NormaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VeloceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoltoVeloceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' WithEvents lets this form handle the object's events with Handles clauses.
    ''' </summary>
    Private WithEvents _Mic As CommonFunction.Mic
    Private _isReady As Boolean
    ''' <summary>
    ''' Starts as IntPtr.Zero until a hook handle is stored here. KeyboardHookProc forwards this
    ''' value to the next hook.
    ''' </summary>
    Private hookHandle As IntPtr

    ''' <summary>
    ''' Win32 entry point that passes a hook event to the next hook in the chain.
    ''' </summary>
    <DllImport("user32.dll")>
    Private Shared Function CallNextHookEx(hhk As IntPtr, nCode As Integer, wParam As IntPtr, lParam As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Read-only view of _isReady, so callers can test readiness but cannot change it.
    ''' </summary>
    Public ReadOnly Property IsReady As Boolean
        Get
            Return Me._isReady
        End Get
    End Property

    ''' <summary>
    ''' Keyboard hook callback. Whatever the key, it always ends by returning CallNextHookEx called with
    ''' the stored handle and the unchanged arguments.
    ''' </summary>
    Private Function KeyboardHookProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        ' A negative nCode means the event must not be examined, only passed on.
        If nCode >= 0 Then
            ' lParam points to an unmanaged KBDLLHOOKSTRUCT, so it is marshalled into a managed
            ' copy before vkCode is read.
            Dim str As KBDLLHOOKSTRUCT = CType(Marshal.PtrToStructure(lParam, GetType(KBDLLHOOKSTRUCT)), KBDLLHOOKSTRUCT)
            ' True for every key except the five listed. For example, A (vkCode 65) passes the
            ' test and Tab (vkCode 9) does not.
            If str.vkCode <> Keys.RWin AndAlso str.vkCode <> Keys.LWin AndAlso str.vkCode <> Keys.Tab AndAlso str.vkCode <> Keys.Cancel AndAlso str.vkCode <> Keys.ControlKey Then

            End If
        End If
        ' hookHandle must hold the handle in use when this runs. Every path reaches this line,
        ' including negative nCode.
        Return CallNextHookEx(Me.hookHandle, nCode, wParam, lParam)
    End Function
End Class
