' Checks the workstation for conditions treated as not allowed: a virtual machine reported by WMI,
' more than one active display, a remote desktop session, and running processes whose name or main
' window title matches a fixed list of remote-control, screen-recording and browser programs.
' VerificaElementiDisturboOLD drives the check. It calls isRunOnVirtualMachine and
' DoppioMonitorCollegato first, then scans the process list and can try to end each match through
' TerminaProcesso. Both helpers catch their own exceptions and report an empty string or False, so
' a failing probe reads as nothing found. Option Compare Text makes every = string comparison in
' this file case-insensitive; the String methods Contains, EndsWith and StartsWith are not
' affected, which is why their operands are lowered first.
Option Compare Text

Imports System.Management
Imports System.Threading
Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core
Imports itextsharp.text
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Management.Instrumentation
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Threading.Thread
Imports System.Data.Sql
Imports System.Data.OleDb
Imports System.Net.NetworkInformation
Imports EsameOnline.LogHelper

Partial Public Class CommonFunction

    ''' <summary>
    ''' Returns True when more than one display is in use. Screen.AllScreens is tried first. If it
    ''' shows a single screen, the Windows display-configuration API is asked how many active paths
    ''' exist, and PathsArray is sized to that count so its length carries the answer. Any exception
    ''' yields False.
    ''' </summary>
    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)> Public Shared Function DoppioMonitorCollegato() As Boolean
        Dim ret As Boolean = False
        Dim NumberOfActivePaths As Integer
        Dim NumberOfActiveModes As Integer
        Try
            If Screen.AllScreens.Length > 1 Then
                ret = True
            Else
                ' Zero-length arrays are the fallback: if the size query does not return zero,
                ' PathsArray.Length stays 0 and the result is False.
                Dim PathsArray As CCDWrapper.DisplayConfigPathInfo() = New CCDWrapper.DisplayConfigPathInfo(-1) {}
                Dim ModesArray As CCDWrapper.DisplayConfigModeInfo() = New CCDWrapper.DisplayConfigModeInfo(-1) {}
                Dim result As Integer
                ' OnlyActivePaths counts only paths currently driving a display. Example: a laptop
                ' panel plus a duplicated projector can appear as one screen to Screen.AllScreens
                ' yet report two active paths here, giving a PathsArray of length 2 and True.
                result = CCDWrapper.GetDisplayConfigBufferSizes(CCDWrapper.QueryDisplayFlags.OnlyActivePaths, NumberOfActivePaths, NumberOfActiveModes)
                If result = 0 Then
                    ' In Visual Basic the bound is the last index, so New T(n - 1) {} creates n
                    ' elements; with n = 0 the bound is -1 and the array is empty.
                    PathsArray = New CCDWrapper.DisplayConfigPathInfo(NumberOfActivePaths - 1) {}
                    ModesArray = New CCDWrapper.DisplayConfigModeInfo(NumberOfActiveModes - 1) {}
                End If
                ' Only the array length is examined; the arrays are never filled by a
                ' display-configuration query here.
                If PathsArray.Length > 1 Then
                    ret = True
                Else
                    ret = False
                End If
            End If
        Catch ex As Exception
            ret = False
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Returns the name of a recognised virtual machine vendor, or "" when none matches or WMI
    ''' fails.
    ''' </summary>
    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)> Public Shared Function isRunOnVirtualMachine() As String
        Dim ret As String = ""
        Try
            ' Win32_ComputerSystem normally returns a single instance; if several came back, the
            ' last matching one would decide ret, because later matches overwrite earlier ones.
            Using searcher As New ManagementObjectSearcher("Select * from Win32_ComputerSystem")
                Using items As ManagementObjectCollection = searcher.Get()
                    For Each item As ManagementBaseObject In items
                        ' The = tests would ignore case even without ToLower, but Contains would
                        ' not, hence the lowering. A Microsoft manufacturer alone is not enough:
                        ' the model must also contain "virtual", so Microsoft-built physical
                        ' hardware falls through to the other tests.
                        If item("Manufacturer").ToString().ToLower() = "microsoft corporation" AndAlso item("Model").ToString().ToLower().Contains("virtual") Then
                            ret = "Microsoft"
                        ElseIf item("Manufacturer").ToString().ToLower().Contains("vmware") Then
                            ret = "VMWare"
                        ElseIf item("Model").ToString().ToLower() = "innotek gmbh" Then
                            ret = "VirtualBox"
                        End If
                    Next
                End Using
            End Using
            Return ret
        Catch ex As Exception
            ' A missing Manufacturer or Model property, a null value reaching ToString, or a WMI
            ' failure all land here and report no virtual machine.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns True when any disallowed condition or program is found. msg is cleared first and
    ''' ends as a comma-separated list. On any exception it returns what was found so far, and msg
    ''' keeps whatever was built so far.
    ''' </summary>
    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)> Public Shared Function VerificaElementiDisturboOLD(ByRef msg As String, Optional KillProcess As Boolean = False) As Boolean
        Dim ret As Boolean = False
        ' msg is ByRef, so whatever the caller passed in is discarded before any finding is
        ' appended.
        msg = ""
        Try
            ' An empty string from the helper, including its failure case, means no virtual
            ' machine was found.
            Dim result As String = isRunOnVirtualMachine()
            If result.Length > 0 Then
                ' result is the vendor name, embedded between the prefix and the suffix.
                msg = msg & "Rilevata Macchina Virtuale " & result & ", Processo non autorizzato, "
                ret = True
            End If
            ' These environment findings are appended without brackets and set ret whatever
            ' KillProcess says, since nothing can be terminated for them.
            If DoppioMonitorCollegato() Then
                msg = msg & "Rilevato doppio monitor, processo non autorizzato, "
                ret = True
            End If
            ' True when the current session runs over Remote Desktop Services rather than at the
            ' local console.
            If SystemInformation.TerminalServerSession Then
                msg = msg & "Rilevata sessione desktop remoto, processo non autorizzato, "
                ret = True
            End If
            Dim pl() As Process

            ' Snapshot of the processes at this moment. Reading ProcessName or MainWindowTitle of
            ' a process that has exited can throw; the outer Catch then ends the whole scan with
            ' the findings gathered so far.
            pl = System.Diagnostics.Process.GetProcesses()
            Dim itemText As String = ""
            For Each p As Process In pl
                ' The ElseIf chain gives each process at most one match, tested top to bottom:
                ' window-title endings first, then exact process names, then the remaining name
                ' and title tests. A process whose title and name would both match is handled
                ' once, by the title branch.
                If p.MainWindowTitle.ToLower.EndsWith("anydesk") Then
                    ' OrElse short-circuits, so TerminaProcesso runs only when KillProcess is
                    ' True. In that case the process counts as a finding only if TerminaProcesso
                    ' returns False. With KillProcess False, every match sets ret.
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato AnyDesk, processo non autorizzato"
                        ' Several branches share one label, so this check keeps each label once.
                        ' Example: processes named tv_x64 and tv_x32 both running still add a
                        ' single bracketed entry.
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.MainWindowTitle.ToLower.EndsWith("teamviewer") Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato TeamViewer, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.MainWindowTitle.ToLower.EndsWith("vnc viewer") Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato VNCViewer, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.MainWindowTitle.ToLower.EndsWith("vnc server") Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato VNCServer, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "anydesk" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato AnyDesk, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "v_s" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato TeamViewer, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "teamviewer" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato TeamViewer, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "teamviewer_desktop" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato TeamViewer, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "vncviewer" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato VNCViewer, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "winvnc4" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato VNCServer, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "bandicam" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato Bandicam, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "camtasia" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato Camtasia, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower.StartsWith("logmein") Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato LogMein, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "gotomypc" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato GoToMypc, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "chromeremotedesktophost" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato ChromeRemoteDesktop, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "crd" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato ChromeRemoteDesktop, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "tv_x64" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato TeamViewer, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "tv_x32" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato TeamViewer, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "sn_teamviewer" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato TeamViewer, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "remote" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato RemotePC, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "remotepc" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato RemotePC, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "ic_controlpanel" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato ICap, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "chrome" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato Chrome, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.MainWindowTitle.ToLower.Contains("chrome") Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato Chrome, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                ElseIf p.ProcessName.ToLower = "chrome.exe" Then
                    If KillProcess = False OrElse (KillProcess AndAlso TerminaProcesso(p) = False) Then
                        ret = True
                        itemText = "Rilevato Chrome, processo non autorizzato"
                        If Not msg.Contains(itemText) Then
                            msg = msg & "[" & itemText & "], "
                        End If
                    End If
                End If
            Next
            ' Every appended entry ends in ", ", so removing the last two characters drops the
            ' final separator. Example: a dual monitor and a remote session give "Rilevato doppio
            ' monitor, processo non autorizzato, Rilevata sessione desktop remoto, processo non
            ' autorizzato". When nothing was found, msg stays empty and this step is skipped.
            If msg.EndsWith(", ") Then
                msg = msg.Remove(msg.Length - 2, 2)
            End If
            If ret Then
                ' Only positive results are logged, with the finished list.
                LogToFile("VerificaElementiDisturbo: " & msg)
            End If
            Return ret
        Catch ex As Exception
            ' The exception is logged in place of the list, and on this path the trailing
            ' separator of msg is not removed.
            LogToFile(ex)
            ' A failure reports what was found before it; the exception appears in the log.
            Return ret
        End Try
    End Function

End Class
