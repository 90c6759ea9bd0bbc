' Appends each message as a timestamped line to a daily log file in an UpdaterLog folder beside
' the running assembly, and reports success as a Boolean.
Option Explicit On
Imports System
Imports System.IO
Imports System.Reflection
Imports System.Drawing.Color

Public Module GenericFunctions

    Public Function LogWrite(ByVal strData As String) As Boolean
        Dim bReturn As Boolean
        bReturn = False

        Try
            Dim strPathLogFile As String

            strPathLogFile = Path.Combine(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location), "UpdaterLog")

            If Not Directory.Exists(strPathLogFile) Then
                Directory.CreateDirectory(strPathLogFile)
            End If

            ' Opens in append mode, so repeated calls on the same day add to one file; if
            ' cDateToDB returns an empty string, the file is named just ".log".
            Using objfile As StreamWriter = New StreamWriter(Path.Combine(strPathLogFile, cDateToDB(Now.ToString) & ".log"), True)
                objfile.Write(Now + " - " + strData.ToString() + vbCrLf)
            End Using
            bReturn = True
        Catch ex As Exception
            ' Any I/O or path failure is swallowed, so callers only see False.
            Return False
        End Try

        Return bReturn

    End Function

    ''' <summary>
    ''' Empty, Nothing, a blank "  /  /" mask or unparseable text gives an empty string; otherwise
    ''' the result is yyyyMMdd.
    ''' </summary>
    Private Function cDateToDB(sData As String) As String

        If sData Is Nothing OrElse sData.Length = 0 OrElse sData = "  /  /" Then
            cDateToDB = ""
            Exit Function
        ElseIf IsDate(sData) Then
            cDateToDB = Format(CDate(sData), "yyyyMMdd")
        Else
            cDateToDB = ""
            Exit Function
        End If
    End Function

End Module
