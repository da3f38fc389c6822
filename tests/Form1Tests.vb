' Each test opens the real window as the program does, chooses in its lists as a user's click does,
' and reads the result on the lists and on the hidden camera control.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own window and camera
    ''' control, and Dispose closes that window afterwards.
    ''' </summary>
    Private ReadOnly window As New VB_Sample.Form1()
    Private ReadOnly category, port, shutterSpeed As ComboBox
    Private ReadOnly camera As AxXJaiCM030MCLLib.AxXJaiCam

    Public Sub New()
        ' Find searches child controls at every depth; the (0) throws if no control has that name,
        ' which fails every test in the constructor.
        category = DirectCast(window.Controls.Find("ComboBox_Category", True)(0), ComboBox)
        port = DirectCast(window.Controls.Find("ComboBox_Port", True)(0), ComboBox)
        shutterSpeed = DirectCast(window.Controls.Find("ComboBox_ShutterSpeed", True)(0), ComboBox)
        camera = DirectCast(window.Controls.Find("XJaiCM030MCL", True)(0), AxXJaiCM030MCLLib.AxXJaiCam)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        window.Dispose()
    End Sub

    ' The names of a class's ports, in the control's order.
    Private Function PortsOf(ByVal commClass As Integer) As IEnumerable(Of String)
        Dim first As Integer = camera.AskCommPortRange(commClass, 0)
        ' Port numbers run from the low bound to the high bound inclusive, so the count is last
        ' minus first plus 1: class 0 gives ports 1 and 2 ("COM1", "COM2"), class 1 gives ports 0
        ' and 1.
        Return Enumerable.Range(first, camera.AskCommPortRange(commClass, 1) - first + 1).Select(Function(n) camera.AskCommPortString(commClass, n))
    End Function

    <Fact>
    Public Sub OpeningTheWindowFillsTheListsFromTheControlAndStartsCommunication()
        ' These values are set before Show so that the assertions below check what opening the
        ' window does to settings already on the control.
        camera.CommClass = 1
        camera.ShutterMode = 1
        camera.ShutterSpeed = 2
        camera.ShowAboutWindow = True
        camera.ShowCommunicationWindow = True
        camera.ShowControlWindow = True

        window.Show()

        Assert.Equal(Enumerable.Range(0, camera.AskCommClassRange(1) + 1).Select(AddressOf camera.AskCommClassString), category.Items.Cast(Of String)())
        Assert.Equal(1, category.SelectedIndex)
        Assert.Equal(PortsOf(1), port.Items.Cast(Of String)())
        Assert.Equal(0, port.SelectedIndex)
        Assert.Equal(0, camera.ShutterMode)
        Assert.Equal(Enumerable.Range(0, camera.AskShutterSpeedRange(1) + 1).Select(AddressOf camera.AskShutterSpeedString), shutterSpeed.Items.Cast(Of String)())
        Assert.Equal(2, shutterSpeed.SelectedIndex)
        Assert.False(camera.Visible)
        Assert.False(camera.ShowAboutWindow Or camera.ShowCommunicationWindow Or camera.ShowControlWindow)
    End Sub

    <Fact>
    Public Sub ChoosingACategoryListsItsPortsAndCommunicatesOnIt()
        window.Show()

        ' For class 1, list index 0 is port 0, the first port, where StartCommunication returns 0
        ' and stores CommClass.
        category.SelectedIndex = 1

        Assert.Equal(PortsOf(1), port.Items.Cast(Of String)())
        Assert.Equal(0, port.SelectedIndex)
        Assert.Equal(1, camera.CommClass)

        ' Serial ports are numbered from 1: the first one is still chosen and communicated on.
        category.SelectedIndex = 0

        Assert.Equal(PortsOf(0), port.Items.Cast(Of String)())
        Assert.Equal(0, port.SelectedIndex)
        ' StartCommunication sets CommClass only when it connects, so 0 here shows that the serial
        ' port 1 answered.
        Assert.Equal(0, camera.CommClass)
    End Sub

    <Fact>
    Public Sub ChoosingAPortWhereNothingAnswersLeavesTheShutterMode()
        window.Show()
        camera.ShutterMode = 1

        ' Index 1 is the second port, where StartCommunication returns 1 and leaves the control
        ' unconnected.
        port.SelectedIndex = 1

        Assert.Equal(1, camera.ShutterMode)
    End Sub

    <Fact>
    Public Sub ChoosingAShutterSpeedAppliesItByItsText()
        window.Show()

        ' Index 3 is "1/500"; the setter finds it with Array.IndexOf and stores 3.
        shutterSpeed.SelectedIndex = 3

        Assert.Equal(3, camera.ShutterSpeed)
    End Sub

    <Fact>
    Public Sub AnErrorFromTheControlIsShownInAMessageBox()
        window.Show()
        port.SelectedIndex = 1
        Dim box As Form = Nothing
        ' The message box runs a modal loop that still pumps this thread's timer ticks. Each tick
        ' looks for an open form other than the window, stops the timer and closes that form, so
        ' the selection change can return.
        Using closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick,
                Sub()
                    box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot window)
                    If box IsNot Nothing Then
                        closer.Stop()
                        box.Close()
                    End If
                End Sub
            closer.Start()

            shutterSpeed.SelectedIndex = 3
        End Using

        Assert.NotNull(box)
        ' The setter threw before it assigned a speed, so ShutterSpeed keeps its default of 0.
        Assert.Equal(0, camera.ShutterSpeed)
    End Sub
End Class
