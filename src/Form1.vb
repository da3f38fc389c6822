''' <summary>
''' Lets the user choose a communication class, a port and a shutter speed for a hidden camera
''' control, and passes each choice back to that control. On load, the class list is filled from the
''' control's reported range and the current class is selected. Choosing a class refills the port
''' list and selects its first entry, and that selection starts communication. Only after that is
''' the shutter speed list filled and set. Each handler uses On Error to show the error text in a
''' message box and clear it, so a failure ends that handler but the form keeps running.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler

        ' InteropのOCXを非表示にする
        XJaiCM030MCL.Visible = False

        XJaiCM030MCL.ShowAboutWindow = False
        XJaiCM030MCL.ShowCommunicationWindow = False
        XJaiCM030MCL.ShowControlWindow = False

        ' 通信クラスをコンボボックスへ登録
        Dim commCount, commClassIndex As Integer

        ComboBox_Category.Items.Clear()
        ' Index 0 gives the first class number and index 1 gives the last, and the range includes
        ' both. A range of 0 to 2 adds three entries.
        commCount = XJaiCM030MCL.AskCommClassRange(0)
        commClassIndex = XJaiCM030MCL.AskCommClassRange(1)
        For commCount = commCount To commClassIndex
            ComboBox_Category.Items.Add(XJaiCM030MCL.AskCommClassString(commCount))
        Next commCount
        ' 現在の通信クラスを更新
        ' Setting the index raises the category handler, which fills the port list and selects a
        ' port, and that starts communication. The shutter speed list below is filled only after
        ' this.
        ComboBox_Category.SelectedIndex = XJaiCM030MCL.CommClass

        ' シャッタースピードをコンボボックスへ登録
        Dim shutterSpeedCount, shutterSpeedIndex As Integer

        ComboBox_ShutterSpeed.Items.Clear()
        shutterSpeedCount = XJaiCM030MCL.AskShutterSpeedRange(0)
        shutterSpeedIndex = XJaiCM030MCL.AskShutterSpeedRange(1)
        For shutterSpeedCount = shutterSpeedCount To shutterSpeedIndex
            ComboBox_ShutterSpeed.Items.Add(XJaiCM030MCL.AskShutterSpeedString(shutterSpeedCount))
        Next shutterSpeedCount
        ' 現在のシャッタースピードを更新
        ComboBox_ShutterSpeed.SelectedIndex = XJaiCM030MCL.ShutterSpeed

        Exit Sub
ErrorHandler:
        MsgBox(Err.Description)
        Err.Clear()
    End Sub

    Private Sub ComboBox_Category_SelectedIndexChanged(ByVal sender As System.Object, _
                                                       ByVal e As System.EventArgs) Handles ComboBox_Category.SelectedIndexChanged
        On Error GoTo ErrorHandler

        ' 選択された通信クラスから通信ポートの変更
        Dim commClassIndex As Integer
        Dim commCount, commStart, commPortIndex As Integer
        commClassIndex = ComboBox_Category.SelectedIndex
        ComboBox_Port.Items.Clear()
        ' The port range depends on the selected class, so the old port list is cleared before it
        ' is refilled.
        commStart = XJaiCM030MCL.AskCommPortRange(commClassIndex, 0)
        commPortIndex = XJaiCM030MCL.AskCommPortRange(commClassIndex, 1)
        For commCount = commStart To commPortIndex
            ComboBox_Port.Items.Add(XJaiCM030MCL.AskCommPortString(commClassIndex, commCount))
        Next commCount
        ' Selecting index 0 raises the port handler, which starts communication on the first
        ' listed port.
        ComboBox_Port.SelectedIndex = 0

        Exit Sub
ErrorHandler:
        MsgBox(Err.Description)
        Err.Clear()
    End Sub

    Private Sub ComboBox_Port_SelectedIndexChanged(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles ComboBox_Port.SelectedIndexChanged
        On Error GoTo ErrorHandler

        ' 通信を開始する
        Dim commClassIndex, commPortIndex As Integer
        Dim commCode As Integer
        commClassIndex = ComboBox_Category.SelectedIndex
        ' The list position is turned back into the control's port number by adding the range
        ' start. With a start of 1, the second entry (index 1) becomes port 2.
        commPortIndex = ComboBox_Port.SelectedIndex + XJaiCM030MCL.AskCommPortRange(commClassIndex, 0)
        commCode = XJaiCM030MCL.StartCommunication(commClassIndex, commPortIndex)

        ' コード別の処理
        If (0 = commCode) Then
            ' シャッタースピードモードを設定
            XJaiCM030MCL.ShutterMode = 0
        End If

        Exit Sub
ErrorHandler:
        MsgBox(Err.Description)
        Err.Clear()
    End Sub

    Private Sub ComboBox_ShutterSpeed_SelectedIndexChanged(ByVal sender As System.Object, _
                                                           ByVal e As System.EventArgs) Handles ComboBox_ShutterSpeed.SelectedIndexChanged
        On Error GoTo ErrorHandler

        ' The speed is sent as its displayed text, which is the same string the control supplied
        ' through AskShutterSpeedString.
        XJaiCM030MCL.ShutterSpeedString = ComboBox_ShutterSpeed.GetItemText(ComboBox_ShutterSpeed.SelectedItem)

        Exit Sub
ErrorHandler:
        MsgBox(Err.Description)
        Err.Clear()
    End Sub

End Class
