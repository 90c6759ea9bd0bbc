' Serves as a hidden start-up form that first hands control to an external updater when one is
' present, and otherwise opens either the login form or a heartbeat diagnostic form. With Option
' Compare Text, the checks for "heartbeat", "standard" and "passed" ignore case.
Option Compare Text

Imports System

Public Class FormAvvio

    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione.
        Me.Visible = False

        ' End terminates the process at once when the updater was started, so the Load handler
        ' never runs.
        If ApplicazioneDaAggiornare() Then
            End
        End If

    End Sub

    Private Sub FormAvvio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' "heartbeat <token>" apre la diagnostica del battito (TestHeartBeat) invece dell'accesso.
            Dim args() As String = Environment.GetCommandLineArgs()
            ' args(0) is the executable path, so two more arguments are needed: the keyword and
            ' the token given to TestHeartBeat.
            Dim f As Form = If(args.Length > 2 AndAlso args(1) = "heartbeat", CType(New TestHeartBeat(args(2)), Form), New frmAccesso)
            f.Show()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when updater.exe was found and started; "passed", any other argument, or
    ''' any exception gives False.
    ''' </summary>
    Public Function ApplicazioneDaAggiornare() As Boolean
        Dim daAggiornare As Boolean = False
        Try
            Dim args() As String = System.Environment.GetCommandLineArgs()

            Dim comm As String = ""
            Try
                If args.Length > 1 Then
                    comm = args(1)
                Else
                    comm = "standard"
                End If
            Catch ex As Exception
                comm = "standard"
            End Try

            If comm = "standard" Then
                ' A staged updaterNext.exe overwrites updater.exe and is then deleted, so the
                ' updater is replaced before it runs.
                If System.IO.File.Exists(IO.Path.Combine(Application.StartupPath, "updaterNext.exe")) Then
                    IO.File.Copy(IO.Path.Combine(Application.StartupPath, "updaterNext.exe"), IO.Path.Combine(Application.StartupPath, "updater.exe"), True)
                    System.Windows.Forms.Application.DoEvents()
                    IO.File.Delete(IO.Path.Combine(Application.StartupPath, "updaterNext.exe"))
                End If

                If System.IO.File.Exists(IO.Path.Combine(Application.StartupPath, "updater.exe")) Then
                    ' The updater receives only this executable's file name, without its folder,
                    ' as its argument.
                    Process.Start(New ProcessStartInfo(IO.Path.Combine(Application.StartupPath, "updater.exe"), System.IO.Path.GetFileName(Application.ExecutablePath)) With {.UseShellExecute = False, .Verb = "runas"})
                    System.Windows.Forms.Application.DoEvents()
                    daAggiornare = True
                Else
                    daAggiornare = False
                End If

            ElseIf comm = "passed" Then
                daAggiornare = False
            End If
        Catch ex As Exception
            daAggiornare = False
        End Try
        Return daAggiornare
    End Function
End Class
