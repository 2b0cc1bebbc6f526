' Turns the DSR, CD and CTS signal lines of a serial port into Down and Up events for the central,
' left and right pedals. Each pedal has a pair of polling timers. The Down timer waits for its
' line to go high, then stops itself, starts the Up timer and raises Down. The Up timer does the
' reverse. OpenPort must run first, since it opens the port and starts the three Down timers,
' while ClosePort closes it and stops all six. Failures in either method go to LastErrorMessage
' and are also raised through ErrorOccured.
Option Strict On
Imports System.IO.Ports

Public Class FootPedal

    ''' <summary>
    ''' Down is 1, and Up takes the next value, 2.
    ''' </summary>
    Public Enum PedalStatus
        Down = 1
        Up
    End Enum

    Public Event ErrorOccured(ByVal ex As System.Exception)
    Public Event CentralPedal(ByVal Status As PedalStatus)
    Public Event LeftPedal(ByVal Status As PedalStatus)
    Public Event RightPedal(ByVal Status As PedalStatus)

    ''' <summary>
    ''' Holds the message of the last exception caught in OpenPort or ClosePort. A successful call
    ''' to either resets it to an empty string.
    ''' </summary>
    Private ErrMsg As String

    Public ReadOnly Property LastErrorMessage() As String
        Get
            Return ErrMsg
        End Get
    End Property

    ''' <summary>
    ''' Sets the port to 9600 baud, 8 data bits, no parity, one stop bit, no handshake and no
    ''' timeouts, with DTR and RTS enabled.
    ''' </summary>
    Public Sub OpenPort(ByVal PortName As String)
        Try
            With SP
                .PortName = PortName
                .BaudRate = 9600
                .DataBits = 8
                .DtrEnable = True
                .Parity = Parity.None
                .StopBits = StopBits.One
                .Handshake = Handshake.None
                .ReadTimeout = SerialPort.InfiniteTimeout
                .WriteTimeout = SerialPort.InfiniteTimeout
                .RtsEnable = True
                .Open()

                ' Only the Down timers start, so every pedal is taken as up at open. A pedal
                ' already held reports Down on its first tick. If Open throws, no timer is started
                ' here.
                tmrWaitForCentralDown.Enabled = True
                tmrWaitForLeftDown.Enabled = True
                tmrWaitForRightDown.Enabled = True
                ErrMsg = ""
            End With
        Catch ex As System.Exception
            ErrMsg = ex.Message
            RaiseEvent ErrorOccured(ex)
        End Try
    End Sub

    Public Sub ClosePort()
        Try
            ' If Close throws, the timers below are not stopped and keep polling.
            SP.Close()

            tmrWaitForCentralDown.Enabled = False
            tmrWaitForLeftDown.Enabled = False
            tmrWaitForRightDown.Enabled = False
            tmrWaitForCentralUp.Enabled = False
            tmrWaitForLeftUp.Enabled = False
            tmrWaitForRightUp.Enabled = False
            ErrMsg = ""
        Catch ex As System.Exception
            ErrMsg = ex.Message
            RaiseEvent ErrorOccured(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Because each timer disables itself when its state is reached, one event is raised per
    ''' transition rather than on every tick while the pedal is held.
    ''' </summary>
    Private Sub tmrWaitForCentralDown_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrWaitForCentralDown.Tick
        If SP.DsrHolding = True Then
            tmrWaitForCentralDown.Enabled = False
            tmrWaitForCentralUp.Enabled = True
            ShowStatus("CD")
        End If
    End Sub

    Private Sub tmrWaitForCentralUp_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrWaitForCentralUp.Tick
        If SP.DsrHolding = False Then
            tmrWaitForCentralUp.Enabled = False
            tmrWaitForCentralDown.Enabled = True
            ShowStatus("CU")
        End If
    End Sub

    Private Sub tmrWaitForLeftDown_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrWaitForLeftDown.Tick
        If SP.CDHolding = True Then
            tmrWaitForLeftDown.Enabled = False
            tmrWaitForLeftUp.Enabled = True
            ShowStatus("LD")
        End If
    End Sub

    Private Sub tmrWaitForLeftUp_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrWaitForLeftUp.Tick
        If SP.CDHolding = False Then
            tmrWaitForLeftUp.Enabled = False
            tmrWaitForLeftDown.Enabled = True
            ShowStatus("LU")
        End If
    End Sub

    Private Sub tmrWaitForRightDown_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrWaitForRightDown.Tick
        If SP.CtsHolding = True Then
            tmrWaitForRightDown.Enabled = False
            tmrWaitForRightUp.Enabled = True
            ShowStatus("RD")
        End If
    End Sub

    Private Sub tmrWaitForRightUp_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrWaitForRightUp.Tick
        If SP.CtsHolding = False Then
            tmrWaitForRightUp.Enabled = False
            tmrWaitForRightDown.Enabled = True
            ShowStatus("RU")
        End If
    End Sub

    ''' <summary>
    ''' The first letter picks the pedal (C, L, R) and the second the state (D, U). Any other code
    ''' raises nothing.
    ''' </summary>
    Private Sub ShowStatus(ByVal Status As String)
        Select Case Status
            Case "CD"
                RaiseEvent CentralPedal(PedalStatus.Down)
            Case "CU"
                RaiseEvent CentralPedal(PedalStatus.Up)
            Case "LD"
                RaiseEvent LeftPedal(PedalStatus.Down)
            Case "LU"
                RaiseEvent LeftPedal(PedalStatus.Up)
            Case "RD"
                RaiseEvent RightPedal(PedalStatus.Down)
            Case "RU"
                RaiseEvent RightPedal(PedalStatus.Up)
        End Select
    End Sub

End Class
