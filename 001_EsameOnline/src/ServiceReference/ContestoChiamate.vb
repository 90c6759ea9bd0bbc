Imports System.ServiceModel.Channels
Imports System.ServiceModel.Configuration
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher
Imports System.Threading

Namespace ServiceReference

    ''' <summary>
    ''' Comportamento dell'endpoint del servizio (App.config): durante una chiamata fatta dal thread delle finestre
    ''' toglie il contesto di sincronizzazione di Windows Forms. Sotto Mono la risposta HTTP verrebbe altrimenti
    ''' accodata proprio a quel thread, fermo ad attenderla, e la chiamata resterebbe appesa fino al timeout.
    ''' Il contesto torna a risposta ricevuta o, se la chiamata fallisce, appena il thread riprende i messaggi.
    ''' </summary>
    Public Class ContestoChiamate
        Inherits BehaviorExtensionElement
        Implements IEndpointBehavior, IClientMessageInspector

        Public Overrides ReadOnly Property BehaviorType As Type
            Get
                Return GetType(ContestoChiamate)
            End Get
        End Property

        Protected Overrides Function CreateBehavior() As Object
            Return New ContestoChiamate
        End Function

        Public Sub ApplyClientBehavior(endpoint As ServiceEndpoint, clientRuntime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
            clientRuntime.MessageInspectors.Add(Me)
        End Sub

        Public Function BeforeSendRequest(ByRef request As Message, channel As System.ServiceModel.IClientChannel) As Object Implements IClientMessageInspector.BeforeSendRequest
            Dim contesto As SynchronizationContext = SynchronizationContext.Current
            If contesto IsNot Nothing Then
                SynchronizationContext.SetSynchronizationContext(Nothing)
                contesto.Post(Sub(s) SynchronizationContext.SetSynchronizationContext(contesto), Nothing)
            End If
            Return contesto
        End Function

        Public Sub AfterReceiveReply(ByRef reply As Message, correlationState As Object) Implements IClientMessageInspector.AfterReceiveReply
            If correlationState IsNot Nothing Then SynchronizationContext.SetSynchronizationContext(CType(correlationState, SynchronizationContext))
        End Sub

        Public Sub AddBindingParameters(endpoint As ServiceEndpoint, bindingParameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
        End Sub

        Public Sub ApplyDispatchBehavior(endpoint As ServiceEndpoint, endpointDispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
        End Sub

        Public Sub Validate(endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
        End Sub
    End Class

End Namespace
