Option Strict On
Option Explicit On

Imports System

Namespace TranslatorService1

    ''' <summary>
    ''' The contract of the translator web service that LanguageServiceClient talks to: the list
    ''' of languages, their names, the detection of a text's language and its translation.
    ''' </summary>
    <System.ServiceModel.ServiceContractAttribute([Namespace]:="http://api.microsofttranslator.com/V2", ConfigurationName:="TranslatorService1.LanguageService")> _
    Public Interface LanguageService

        <System.ServiceModel.OperationContractAttribute()> _
        Function GetLanguages(ByVal appId As String) As String()

        <System.ServiceModel.OperationContractAttribute()> _
        Function GetLanguageNames(ByVal appId As String, ByVal locale As String) As String()

        <System.ServiceModel.OperationContractAttribute()> _
        Function Detect(ByVal appId As String, ByVal text As String) As String

        <System.ServiceModel.OperationContractAttribute()> _
        Function Translate(ByVal appId As String, ByVal text As String, ByVal from As String, ByVal [to] As String) As String
    End Interface
End Namespace
