''' <summary>
''' Starts the program's main window as My.Application does, with the settings a test gives,
''' and shuts it down again.
''' </summary>
Public Module Program
    ''' <summary>
    ''' Sets the saved settings, then shows FrmMain (its Load reads them, starts the worker and
    ''' builds the tree). Must run on the UI thread.
    ''' </summary>
    Public Function Start(Optional ByVal model As String = "HGM8110V/L/CAN", Optional ByVal language As String = "0",
                          Optional ByVal port As String = "TCP/IP") As FrmMain
        Dim settings = HGM8100N.My.MySettings.Default
        settings.ModName = model
        settings.Languange = language
        settings.COM = port
        settings.IpAddress = "127.0.0.1"
        settings.Update = "0"
        Dim main = HGM8100N.My.MyProject.Forms.FrmMain
        main.Show()
        Ui.Pump(300)
        Return main
    End Function

    ''' <summary>
    ''' Closes the main window (it saves the settings) so the next test starts anew. Called while a
    ''' step of the worker waits for a reply (a test's call runs inside that wait), it also ends
    ''' the wait, so the step gives up at once.
    ''' </summary>
    Public Sub [Stop]()
        Define.Tmr_Rxd_Flag = True
        If HGM8100N.My.MyProject.Forms.m_FrmMain IsNot Nothing Then
            HGM8100N.My.MyProject.Forms.FrmMain.Close()
            HGM8100N.My.MyProject.Forms.FrmMain = Nothing
        End If
        Define.fr.Close()
        ' Works fills these once a process in the program; a test's next start fills them anew.
        Define.specialchar.Clear()
        Define.OperatePower = 0
        Define.WorkNum = 0
        Define.ComCmd = New Define.Cmd
        Define.Com_Err = False
        If Define.COM.IsOpen Then Define.COM.Close()
        If Define.TCPClient IsNot Nothing Then Define.TCPClient.DisConnect() : Define.TCPClient = Nothing
    End Sub
End Module
