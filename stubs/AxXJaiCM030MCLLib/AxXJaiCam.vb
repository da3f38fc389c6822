' Stand-in for the camera's ActiveX control AxXJaiCM030MCLLib.AxXJaiCam and the camera behind it.
' There is no COM, ActiveX or camera here, so this plain control simulates a camera that answers on
' the first port of each communication class. Serial ports are numbered from 1, as COM ports are.
' It opens no windows of its own and persists no state.

Public Class AxXJaiCam
    Inherits System.Windows.Forms.Control
    Implements System.ComponentModel.ISupportInitialize

    Private ReadOnly commClassNames() As String = {"Serial", "Camera Link"}
    Private ReadOnly commPortNames()() As String = {New String() {"COM1", "COM2"}, New String() {"Port 0", "Port 1"}}
    Private ReadOnly firstCommPorts() As Integer = {1, 0}
    Private ReadOnly shutterSpeedNames() As String = {"1/60", "1/100", "1/250", "1/500", "1/1000", "1/2000", "1/4000", "1/10000"}
    Private connected As Boolean

    Public Property OcxState As System.Windows.Forms.AxHost.State
    Public Property ShowAboutWindow As Boolean
    Public Property ShowCommunicationWindow As Boolean
    Public Property ShowControlWindow As Boolean
    Public Property CommClass As Integer
    Public Property ShutterMode As Integer
    Public Property ShutterSpeed As Integer

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    ' For each range, bound 0 asks for the first number and bound 1 for the last, inclusive.
    Private Shared Function Range(ByVal names() As String, ByVal bound As Integer, Optional ByVal first As Integer = 0) As Integer
        Return If(bound = 0, first, first + names.Length - 1)
    End Function

    Public Function AskCommClassRange(ByVal bound As Integer) As Integer
        Return Range(commClassNames, bound)
    End Function

    Public Function AskCommClassString(ByVal commClass As Integer) As String
        Return commClassNames(commClass)
    End Function

    Public Function AskCommPortRange(ByVal commClass As Integer, ByVal bound As Integer) As Integer
        Return Range(commPortNames(commClass), bound, firstCommPorts(commClass))
    End Function

    Public Function AskCommPortString(ByVal commClass As Integer, ByVal commPort As Integer) As String
        Return commPortNames(commClass)(commPort - firstCommPorts(commClass))
    End Function

    ' Returns 0 when the camera answers, which it does on the class's first port only; any other code
    ' means no connection.
    Public Function StartCommunication(ByVal commClass As Integer, ByVal commPort As Integer) As Integer
        connected = (commPort = firstCommPorts(commClass))
        If Not connected Then Return 1
        Me.CommClass = commClass
        Return 0
    End Function

    Public Function AskShutterSpeedRange(ByVal bound As Integer) As Integer
        Return Range(shutterSpeedNames, bound)
    End Function

    Public Function AskShutterSpeedString(ByVal speed As Integer) As String
        Return shutterSpeedNames(speed)
    End Function

    Public WriteOnly Property ShutterSpeedString As String
        Set(ByVal value As String)
            If Not connected Then Throw New InvalidOperationException("No camera is connected.")
            Dim speed As Integer = Array.IndexOf(shutterSpeedNames, value)
            If speed < 0 Then Throw New ArgumentException("Unknown shutter speed: " & value)
            ShutterSpeed = speed
        End Set
    End Property
End Class
