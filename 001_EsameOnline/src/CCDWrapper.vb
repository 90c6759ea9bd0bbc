Imports System.Runtime.InteropServices

''' <summary>
''' La parte della Connecting and Configuring Displays API di Windows (user32) che serve a contare i percorsi
''' video attivi (DoppioMonitorCollegato).
''' </summary>
Public Class CCDWrapper

    Public Enum QueryDisplayFlags As UInteger
        OnlyActivePaths = 2
    End Enum

    <StructLayout(LayoutKind.Sequential)>
    Public Structure DisplayConfigPathInfo
        Public SourceAdapterId As Long
        Public SourceId As UInteger
        Public TargetAdapterId As Long
        Public TargetId As UInteger
        Public Flags As UInteger
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Public Structure DisplayConfigModeInfo
        Public InfoType As UInteger
        Public Id As UInteger
        Public AdapterId As Long
    End Structure

    <DllImport("user32.dll")>
    Public Shared Function GetDisplayConfigBufferSizes(flags As QueryDisplayFlags, ByRef numPathArrayElements As Integer, ByRef numModeInfoArrayElements As Integer) As Integer
    End Function

End Class
