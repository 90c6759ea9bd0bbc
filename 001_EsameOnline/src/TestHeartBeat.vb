''' <summary>
''' Times a series of round trips to a web service and appends one line per trip to a daily log
''' file. Each button loops over the count chosen in the numeric box. On each pass it advances the
''' progress bar, sends one numbered packet through send_expire and waits one second. Only the ECG
''' run first checks the token given to the constructor. The EAR run makes no service call, so its
''' logged times stay at their defaults and its duration is zero.
''' </summary>
Public Class TestHeartBeat
    Public Token As String

    Public Sub New(ByVal _token As String)
        InitializeComponent()
        Token = _token
    End Sub
    Private Sub TestHeartBeat_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    Enum TipoTest
        ECG = 0
        EAR = 1
    End Enum
    ''' <summary>
    ''' Returns True only when the timed call raised nothing. Any other exception, such as a failed
    ''' log write, is shown in a message box and yields False.
    ''' </summary>
    Private Function send_expire(ByVal Sequence As Integer, ByVal tipo As TipoTest) As Boolean
        Try
            Dim toLogError As Integer
            Dim dtSent As DateTime
            Dim dtReceived As DateTime
            If tipo = TipoTest.ECG Then
                Dim svc As New ServiceReference.ProveValutativeWSSoapClient("ProveValutativeWSSoap", CommonFunction.GetWsAddress(0))
                dtSent = DateTime.Now
                Try
                    ' A failure of the service is caught here so the elapsed time is still taken
                    ' and logged. toLogError, otherwise left at 0, records the failure.
                    svc.GetServerTime(Nothing)
                Catch ex As Exception
                    toLogError = -1
                End Try

                dtReceived = DateTime.Now
                CommonFunction.ChiudiClient(svc)
            End If
            ' Outside the ECG branch both DateTime values keep their default, so the span is zero.
            Dim timeExpire As TimeSpan = dtReceived.Subtract(dtSent)

            Dim log As String
            log = String.Format("Inviato pacchetto {0} ore: {1} ricevuto: {2} tempo impiegato {3}", Sequence, dtSent.ToLongTimeString, dtReceived.ToLongTimeString, timeExpire.TotalSeconds)
            Dim logDir As String ' For the final location of logs

            logDir = IO.Path.Combine(Application.StartupPath, "Log")
            If Not IO.Directory.Exists(logDir) Then
                IO.Directory.CreateDirectory(logDir)
            End If

            Dim sName As String

            ' Gives one file per test type and day, named heartbeat_ followed by the type name, an
            ' underscore and the yyyyMMdd date.
            sName = IO.Path.Combine(logDir, "heartbeat_" & tipo.ToString() & "_" & Format(Now, "yyyyMMdd") & ".log")

            ' Appends, so repeated runs on the same day collect in the same file.
            My.Computer.FileSystem.WriteAllText(sName, log & vbCrLf, True)
            If toLogError = 0 Then

                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
            Return False
        End Try


    End Function
    Private Sub btnEcg_Click(sender As Object, e As EventArgs) Handles btnEcg.Click
        Try


            ' Stores the token in the shared module field before checking it, so the field stays
            ' set even when verification fails.
            ModMain.TokenEsame = Token
            If Not CommonFunction.VerificaTokenEsame(ModMain.TokenEsame) Then

                MsgBox("Errore generico", MsgBoxStyle.Information, "Verifica Token")
                Exit Sub
            End If
            pBar.Maximum = Convert.ToInt32(nudPacchetti.Value)
            For i As Integer = 1 To Convert.ToInt32(nudPacchetti.Value)

                pBar.Value = i
                ' The loop and the Sleep run on the UI thread, so DoEvents is what lets the bar
                ' repaint between packets.
                Application.DoEvents()
                send_expire(i, TipoTest.ECG)
                System.Threading.Thread.Sleep(1000)
            Next
            Application.DoEvents()

            MsgBox("Terminato")
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Sub

    Private Sub btnEar_Click(sender As Object, e As EventArgs) Handles btnEar.Click
        Try

            pBar.Maximum = Convert.ToInt32(nudPacchetti.Value)
            For i As Integer = 1 To Convert.ToInt32(nudPacchetti.Value)

                pBar.Value = i
                Application.DoEvents()
                send_expire(i, TipoTest.EAR)
                System.Threading.Thread.Sleep(1000)
            Next
            Application.DoEvents()

            MsgBox("Terminato")
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try

    End Sub
End Class
