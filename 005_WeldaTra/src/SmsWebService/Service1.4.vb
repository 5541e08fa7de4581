' Declares the completion events of a SOAP-over-HTTP client class, one per remote operation name,
' so that callers can subscribe with AddHandler or WithEvents. The class is partial, so these
' declarations merge with its other parts at compile time. Any RaiseEvent for these events must
' live in one of those parts. Inheriting SoapHttpClientProtocol supplies the HTTP transport, URL
' and timeout settings that every operation shares.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SmsWebService

    Partial Public Class Service1
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Each event's own delegate type fixes the handler signature, so a handler must match that
        ''' delegate's parameters; raising an event with no subscribers does nothing.
        ''' </summary>
        Public Event CheckLicPeriodCompleted As CheckLicPeriodCompletedEventHandler

        Public Event CheckModuleCompleted As CheckModuleCompletedEventHandler

        Public Event CheckSrvNewCompleted As CheckSrvNewCompletedEventHandler

        ''' <summary>
        ''' The New-suffixed and plain variants are separate events, so a handler attached to one is
        ''' never called for the other.
        ''' </summary>
        Public Event CheckvalidityForTDNewCompleted As CheckvalidityForTDNewCompletedEventHandler

        Public Event CheckvalidityForTDCompleted As CheckvalidityForTDCompletedEventHandler

        Public Event updatevalidityForTDCompleted As updatevalidityForTDCompletedEventHandler

        Public Event CheckvalidityCompleted As CheckvalidityCompletedEventHandler

        Public Event CheckSrvCompleted As CheckSrvCompletedEventHandler

        Public Event CheckSrvGenCompleted As CheckSrvGenCompletedEventHandler

        Public Event GetMsgDetailNewCompleted As GetMsgDetailNewCompletedEventHandler

        Public Event GetMsgDetailCompleted As GetMsgDetailCompletedEventHandler

        Public Event GetVerDetailCompleted As GetVerDetailCompletedEventHandler

        Public Event GetPayDetailCompleted As GetPayDetailCompletedEventHandler

        Public Event GetPayDetailWebCompleted As GetPayDetailWebCompletedEventHandler

        Public Event GetSig_ByteCompleted As GetSig_ByteCompletedEventHandler

        Public Event GetSigCompleted As GetSigCompletedEventHandler

        Public Event GetSigFromByteCompleted As GetSigFromByteCompletedEventHandler

        Public Event GetCusIDCompleted As GetCusIDCompletedEventHandler

        Public Event ActivateSapb1LicCompleted As ActivateSapb1LicCompletedEventHandler

        Public Event CheckSapb1LicCompleted As CheckSapb1LicCompletedEventHandler

        Public Event CheckSapb1DSCStatusCompleted As CheckSapb1DSCStatusCompletedEventHandler

        Public Event ActivateFinSysLicCompleted As ActivateFinSysLicCompletedEventHandler

        Public Event CheckFinSysDSCStatusCompleted As CheckFinSysDSCStatusCompletedEventHandler

        Public Event CheckFinSysLicCompleted As CheckFinSysLicCompletedEventHandler

        Public Event GetServerCompleted As GetServerCompletedEventHandler

        ''' <summary>
        ''' Each event uses its own named handler type, so adding an event here also needs a
        ''' delegate with that name.
        ''' </summary>
        Public Event SendAllMailCompleted As SendAllMailCompletedEventHandler

    End Class

End Namespace
