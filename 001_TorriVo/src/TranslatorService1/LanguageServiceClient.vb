Option Strict On
Option Explicit On

Imports System

Namespace TranslatorService1
    
    ''' <summary>
    ''' WCF client proxy: every call goes through the channel that ClientBase builds from the
    ''' endpoint chosen in the constructor, so the constructor fixes where requests are sent.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class LanguageServiceClient
        Inherits System.ServiceModel.ClientBase(Of TorriVo.TranslatorService1.LanguageService)
        Implements TorriVo.TranslatorService1.LanguageService
        
        ''' <summary>
        ''' Takes the binding and address from the application's configured client endpoint for the
        ''' LanguageService contract.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' The string address replaces the configured address, while the named endpoint still
        ''' supplies the binding and behaviors.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file, because the binding and address come entirely from the
        ''' caller.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        Public Function GetLanguages(ByVal appId As String) As String() Implements TorriVo.TranslatorService1.LanguageService.GetLanguages
            ' The channel is created on first access, and each method just forwards its arguments
            ' unchanged and returns the service's reply.
            Return MyBase.Channel.GetLanguages(appId)
        End Function
        
        Public Function GetLanguageNames(ByVal appId As String, ByVal locale As String) As String() Implements TorriVo.TranslatorService1.LanguageService.GetLanguageNames
            Return MyBase.Channel.GetLanguageNames(appId, locale)
        End Function
        
        Public Function Detect(ByVal appId As String, ByVal text As String) As String Implements TorriVo.TranslatorService1.LanguageService.Detect
            Return MyBase.Channel.Detect(appId, text)
        End Function
        
        ''' <summary>
        ''' The brackets escape the VB keyword To so it can be used as a parameter name, and from
        ''' and to are passed on in that order.
        ''' </summary>
        Public Function Translate(ByVal appId As String, ByVal text As String, ByVal from As String, ByVal [to] As String) As String Implements TorriVo.TranslatorService1.LanguageService.Translate
            Return MyBase.Channel.Translate(appId, text, from, [to])
        End Function
    End Class
End Namespace
