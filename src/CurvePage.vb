' Declares the designer-generated half of a Windows Forms page. Its Dispose override releases the
' designer component container before handing off to the base form. Its fields hold shared state:
' polling and connection flags, temporary setting values, bookkeeping for downloading to several
' addresses, layout scaling values, and helper objects for UART, PMBus and CAN bus commands.
Imports System.IO.Ports
Imports System.Threading
Imports SBP_001.ICommand

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CurvePage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if releasing the components throws.
        Try
            ' Components are released only on explicit disposal; on a finalizer call, disposing is
            ' False and they are skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Global Variable"

#Region "Page Setting variable"

    Dim isAllAddressChecked As Boolean

#End Region

#Region "Communicate Setting variable"

    Dim isReconnect As Boolean
    Dim pollStep As Short
    Dim retryPollStep As Short
    Dim nextPollStep As Short
    Dim sentCount As Short
    Dim sendError As Boolean
    Dim tempCCSetting As Short
    Dim tempCVSetting As Short
    Dim tempFVSetting As Short
    Dim tempTCSetting As Short
    Dim tempConfig As Short
    Dim tempCCTimeout As Integer
    Dim tempCVTimeout As Integer
    Dim tempFVTimeout As Integer
    Dim detectChargerID As Short
    Dim detectChargerName As String
    Dim downloading As Boolean
    Dim uploading As Boolean
    Dim previousModel As String
    Dim checkEEPROM As Boolean
    Dim detectingCharger As Boolean
    Dim noCharger As Boolean
    Dim communicateBy As Short
    Dim curvePageClose As Boolean
    Dim connectedAddress() As Byte
    Dim isSettingChanged As Boolean

#End Region

#Region "Multi download variable"

    Dim nextAddress As Byte

    ''' <summary>
    ''' An upper bound of 7 gives eight flags, for indices 0 through 7.
    ''' </summary>
    Dim detectedAddress(7) As Boolean        ' eg detectedAddress(0) = TRUE means Address 0 is detected
    ''' <summary>
    ''' This array has no size, so it stays Nothing until it is ReDim'd.
    ''' </summary>
    Dim checkedAddress() As Boolean         ' eg checkedAddress(0) = TRUE means Address 0 is selected to program
    Dim downloadAddress() As Short
    Dim downloadedAddress() As Short

    Dim detectedAddressCount As Short
    Dim checkedAddressCount As Short
    Dim downloadAddressCount As Short
    Dim downloadSuccess As String
    Dim downloadFail As String
    Dim downloadedCount As Short

#End Region

#Region "Setting Page"

    Dim tempSeriesIndex As Short
    Dim tempModelIndex As Short
    Dim tempDetectedModelBuffer() As Byte

#End Region

#Region "Uart communicate mode variable"

    Dim displayWaitCursor As Boolean
    Dim uartWaitTime As Short

#End Region

#End Region

#Region "Global dynamic resize variable"

    Dim connectClicked As Boolean
    Dim displayScaleRatio As Single
    Dim displayBaseHeight As Short = 96
    Dim isLoadingSetting As Boolean

#End Region

#Region "Class"

    Dim informationPage As InformationPage

    ''' <summary>
    ''' These three fields are separate ProjectDataClass objects, each created with its own New.
    ''' </summary>
    Public cProjectData As New ProjectDataClass
    Public cTempProjectData As New ProjectDataClass
    Public cReadProjectData As New ProjectDataClass
    Public cFileHandle As New FileHandleClass
    Public cUartCommunicate As New UartCommunicateClass
    ''' <summary>
    ''' This field is typed as the interface and has no New, so it is Nothing until one of the
    ''' concrete command objects below is assigned to it.
    ''' </summary>
    Public cCommand As ICommand
    Public cUartCommand As New UartCommandClass
    Public cPMBusCommand As New PMBusCommandClass
    Public cCANBusCommand As New CANBusCommandClass

    Public yesNoDialog As New YesNoDialog
    Public okDialog As New OKDialog

    ''' <summary>
    ''' Index 0 of both arrays holds an empty entry, so the numeric values start at index 1.
    ''' </summary>
    Public defaultModelItems() As String = {"", "12", "24", "48"}
    Public DBRDBU3200ModelItems() As String = {"", "24", "48"}

#End Region

#Region "Page Navigation"
    ''' <summary>
    ''' Because this field is Shared, all CurvePage instances share one value.
    ''' </summary>
    Private Shared windownstate As Integer
#End Region

End Class
