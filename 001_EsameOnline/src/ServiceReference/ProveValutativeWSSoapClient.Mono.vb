Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Proxies
Imports System.Threading

Namespace ServiceReference

    ''' <summary>
    ''' Sotto Mono una chiamata sincrona fatta dal thread dell'interfaccia (contesto di sincronizzazione di
    ''' Windows Forms) a volte resta ferma fino al timeout: lo stack HTTP accoda una continuazione a quel
    ''' thread, che intanto aspetta la risposta. Il canale esegue quindi ogni chiamata senza contesto.
    ''' </summary>
    Partial Public Class ProveValutativeWSSoapClient

        Protected Overrides Function CreateChannel() As ProveValutativeWSSoap
            Return CType(New CanaleSenzaContesto(MyBase.CreateChannel()).GetTransparentProxy(), ProveValutativeWSSoap)
        End Function

        Private Class CanaleSenzaContesto
            Inherits RealProxy
            Implements IRemotingTypeInfo

            Private ReadOnly canale As Object

            Public Sub New(canale As ProveValutativeWSSoap)
                MyBase.New(GetType(ProveValutativeWSSoap))
                Me.canale = canale
            End Sub

            Public Property TypeName As String Implements IRemotingTypeInfo.TypeName

            ' Il proxy si lascia convertire nelle interfacce del canale (IClientChannel per il timeout).
            Public Function CanCastTo(tipo As Type, o As Object) As Boolean Implements IRemotingTypeInfo.CanCastTo
                Return tipo.IsInstanceOfType(canale)
            End Function

            Public Overrides Function Invoke(messaggio As IMessage) As IMessage
                Dim chiamata = CType(messaggio, IMethodCallMessage)
                Dim contesto = SynchronizationContext.Current
                SynchronizationContext.SetSynchronizationContext(Nothing)
                Try
                    Dim argomenti = chiamata.Args
                    Return New ReturnMessage(chiamata.MethodBase.Invoke(canale, argomenti), argomenti, argomenti.Length, chiamata.LogicalCallContext, chiamata)
                Catch ex As Reflection.TargetInvocationException
                    Return New ReturnMessage(ex.InnerException, chiamata)
                Finally
                    SynchronizationContext.SetSynchronizationContext(contesto)
                End Try
            End Function
        End Class

    End Class

End Namespace
