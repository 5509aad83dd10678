' Checks a web-hosted XML file for a newer release of this program, shows its release notes in a
' tree, and offers to open the download in the browser. The form runs in two modes chosen by
' Click_OnLineUpdate. At startup (flag false) every failure, an up-to-date result or a disabled
' reminder quietly shows FrmMain and closes this form. On a manual check (flag true) each outcome
' is reported in Label1 instead. ReadInformation fills xmlDoc, the tree and NetVersion, and
' ChkVersionType then compares NetVersion with the running version.
Imports System.Net
Imports System.Xml
Imports System.Text.RegularExpressions

Public Class Frm_UpDate
    ''' <summary>
    ''' Outcomes of ReadInformation; CheckForUpdate maps each non-OK value to a message in manual
    ''' mode.
    ''' </summary>
    Public Enum ReturnInfo
        OK
        网络连接失败
        软件还未上传
        文件格式错误
        网络连接超时
    End Enum

    Private httpURL_XML As String = My.Settings.UpdateXmlUrl '测试软件升级配置文件地址
    Private httpURL_Exe As String = My.Settings.UpdateExeUrl  '测试软件地址+ NetVersion + ".rar"
    Private httpIP_Ping As String = My.Settings.UpdatePingAddress
    '******************************************************************************************
    Dim xmlDoc As New XmlDocument
    ''' <summary>
    ''' Shared by GetPara and LoadTreeview, each of which overwrites it with its latest lookup.
    ''' </summary>
    Dim xmlNode As XmlNode
    Private Net_Info As ReturnInfo
    Private NetVersion As String
    Private ExitErr As Boolean = False
    ''' <summary>
    ''' Entries follow the return codes of ChkVersionType in order: 0 update available, 1 already
    ''' latest, 2 local version invalid, 3 remote version invalid.
    ''' </summary>
    Public ChkType_Result() As String = {"有最新版本是否更新?", "您的测试软件已经是最新版本!", "您的版本号有误，请通知厂商！", "版本号有误，请通知厂商！"}
    ''' <summary>
    ''' InitValue(1) picks the language, and any value other than the two Chinese entries falls back
    ''' to English. Button2 reads "Cancel" on a manual check and "Later" at startup.
    ''' </summary>
    Private Sub Linguister()
        If InitValue(1) = Language.简体中文 Then
            Button1.Text = "升级"
            If Click_OnLineUpdate Then
                Button2.Text = "取消"
            Else
                Button2.Text = "暂不升级"
            End If
            CheckBox1.Text = "以后不再提醒"
            Me.Text = "检测更新"
        ElseIf InitValue(1) = Language.繁体中文 Then
            Button1.Text = "升級"
            If Click_OnLineUpdate Then
                Button2.Text = "取消"
            Else
                Button2.Text = "暫不升級"
            End If
            CheckBox1.Text = "以後不再提醒"
            Me.Text = "檢測更新"
        Else
            Button1.Text = "Upgrade"
            If Click_OnLineUpdate Then
                Button2.Text = "Cancel"
            Else
                Button2.Text = "Later"
            End If

            CheckBox1.Text = "Don't remind anymore."
            Me.Text = "Check for Updates"
        End If

    End Sub
    Private Sub UpDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Making LinkLabel1 a child of PictureBox1 draws the link on top of the picture.
        PictureBox1.Controls.Add(LinkLabel1)
        ' Only the startup path loads settings here, before Linguister and CheckForUpdate read
        ' InitValue.
        If Not Click_OnLineUpdate Then
            ReadInitValue()
        End If

        Linguister()
        CheckForUpdate()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ExePath As String
        If Not Click_OnLineUpdate Then
            ' Both modes open the same address: the base URL plus the remote version plus ".rar",
            ' so NetVersion must already be set by ReadInformation.
            ExePath = httpURL_Exe & NetVersion & ".rar"
            Shell("explorer.exe  " & ExePath, AppWinStyle.MinimizedFocus, False) '打开默认浏览器  
        Else
            ExePath = httpURL_Exe & NetVersion & ".rar"
            Shell("explorer.exe  " & ExePath, AppWinStyle.MinimizedFocus, False) '打开默认浏览器  
        End If

        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' At startup this form comes before the main window, so dismissing it has to show FrmMain.
        ' On a manual check it only closes.
        If Not Click_OnLineUpdate Then
            FrmMain.Show()
            Me.Close()
        Else
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' A checked box stores "0" in InitValue(6), which CheckForUpdate treats as reminders turned
    ''' off.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            InitValue(6) = "0"
        Else
            InitValue(6) = "1"
        End If

    End Sub

    Private Sub CheckForUpdate()
        Dim Ver1 As String
        Dim ivar As Byte
        Ver1 = Application.ProductVersion.ToString()
        If Not Click_OnLineUpdate Then
            ' Reminders off means no network access at all: go straight to the main form.
            If InitValue(6) = 0 Then
                FrmMain.Show()
                Me.Close()
                Exit Sub
            End If
            Net_Info = ReadInformation()
            If Net_Info <> ReturnInfo.OK Then
                FrmMain.Show()
                Me.Close()
                Exit Sub
            End If
            ' In startup mode only result 0 keeps the form open. Results 1 to 3 fall to Case Else
            ' and open the main form silently.
            ivar = ChkVersionType(Ver1, NetVersion)
            Select Case ivar
                Case 0 '有更新
                    If InitValue(1) = Language.简体中文 Then
                        Label1.Text = "当前版本:V" & Ver1 & Chr_New(13) & Chr_New(10) & "最新版本:" & NetVersion
                    ElseIf InitValue(1) = Language.繁体中文 Then
                        Label1.Text = "當前版本:V" & Ver1 & Chr_New(13) & Chr_New(10) & "最新版本:" & NetVersion
                    Else
                        Label1.Text = "Current Version:V" & Ver1 & Chr_New(13) & Chr_New(10) & "Latest  Version:" & NetVersion
                    End If
                Case Else
                    FrmMain.Show()
                    Me.Close()
                    Exit Sub
            End Select
        Else
            ' Setting Checked here raises CheckedChanged, which writes InitValue(6) back as "0" or
            ' "1".
            If Val(InitValue(6)) = 0 Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            ' Each failure disables Button1 and leaves early, so ChkVersionType never runs on an
            ' empty NetVersion.
            Net_Info = ReadInformation()
            Select Case Net_Info
                Case ReturnInfo.网络连接失败
                    Label1.Text = Info(info_Text.网络检测失败)
                    Button1.Enabled = False
                    Exit Sub
                Case ReturnInfo.软件还未上传
                    Label1.Text = Info(info_Text.该型号控制器的测试软件尚未上传)
                    Button1.Enabled = False
                    Exit Sub
                Case ReturnInfo.文件格式错误
                    Label1.Text = Info(info_Text.文件错误请与厂家联系)
                    Button1.Enabled = False
                    Exit Sub
                Case ReturnInfo.网络连接超时 '超时
                    Label1.Text = Info(info_Text.网络连接超时)
                    Button1.Enabled = False
                    Exit Sub
            End Select
            ivar = ChkVersionType(Ver1, NetVersion)
            Select Case ivar
                Case 0 '有更新
                    Button1.Enabled = True
                    If InitValue(1) = Language.简体中文 Then
                        Label1.Text = "当前版本:V" & Ver1 & Chr_New(13) & Chr_New(10) & "最新版本:" & NetVersion
                    ElseIf InitValue(1) = Language.繁体中文 Then
                        Label1.Text = "當前版本:V" & Ver1 & Chr_New(13) & Chr_New(10) & "最新版本:" & NetVersion
                    Else
                        Label1.Text = "Current Version:V" & Ver1 & Chr_New(13) & Chr_New(10) & "Latest  Version:" & NetVersion
                    End If
                Case 1 '无更新
                    ' The release-note tree stays filled only when an update is available.
                    TreeView1.Nodes.Clear()
                    Button1.Enabled = False
                    If InitValue(1) = Language.简体中文 Then
                        Label1.Text = "当前版本:V" & Ver1 & Chr_New(13) & Chr_New(10) & "您的测试软件已经是最新版本!"
                    ElseIf InitValue(1) = Language.繁体中文 Then
                        Label1.Text = "當前版本:V" & Ver1 & Chr_New(13) & Chr_New(10) & "您的測試軟件已經是最新版本!"
                    Else
                        Label1.Text = "Current Version:V" & Ver1 & Chr_New(13) & Chr_New(10) & "Your test software is the latest version!"
                    End If
                Case 2
                    TreeView1.Nodes.Clear()
                    Button1.Enabled = False
                    If InitValue(1) = Language.简体中文 Then
                        Label1.Text = "您的版本号有误，请通知厂商！"
                    ElseIf InitValue(1) = Language.繁体中文 Then
                        Label1.Text = "您的版本號有誤，請通知廠商！"
                    Else
                        Label1.Text = "The version is wrong,inform the manufacturer  please!"
                    End If
                Case 3 '故障提示
                    TreeView1.Nodes.Clear()
                    Button1.Enabled = False
                    If InitValue(1) = Language.简体中文 Then
                        Label1.Text = "版本号有误，请通知厂商！"
                    ElseIf InitValue(1) = Language.繁体中文 Then
                        Label1.Text = "版本號有誤，請通知廠商！"
                    Else
                        Label1.Text = "The version is wrong,inform the manufacturer  please!"
                    End If
                    Exit Sub
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Two short network probes run first. IsAvailable checks for a network at all, and Ping gives
    ''' the ping address 1000 ms. Only then is the XML downloaded. The download timeout is 3000 ms
    ''' at startup and 5000 ms on a manual check. Failures map to return values: a failed probe or
    ''' any other exception gives 网络连接失败, an HTTP error status gives 软件还未上传, a timeout gives 网络连接超时,
    ''' and XML that won't parse or lacks the expected nodes gives 文件格式错误.
    ''' </summary>
    Public Function ReadInformation() As ReturnInfo
        TreeView1.Nodes.Clear()
        Dim httpReq As System.Net.HttpWebRequest
        Dim httpResp As System.Net.HttpWebResponse = Nothing
        Dim httpClient As New WebClient
        Try
            If My.Computer.Network.IsAvailable = True Then
                If My.Computer.Network.Ping(httpIP_Ping, 1000) Then
                    httpReq = CType(HttpWebRequest.Create(httpURL_XML), HttpWebRequest)
                    httpReq.Method = "GET"
                    If Not Click_OnLineUpdate Then
                        httpReq.Timeout = 3000
                    Else
                        httpReq.Timeout = 5000
                    End If

                    httpReq.KeepAlive = False
                    httpResp = CType(httpReq.GetResponse, HttpWebResponse)
                    Try
                        xmlDoc.Load(httpResp.GetResponseStream)
                    Catch ex As Exception
                        Return ReturnInfo.文件格式错误
                    End Try
                    ' Missing nodes make LoadTreeview or GetPara throw, and that lands in the
                    ' catch below as a format error. Examples are an empty language section, where
                    ' Nodes(0) fails, or no VersionNumber element.
                    Try
                        If InitValue(1) = Language.简体中文 Then
                            LoadTreeview("Chinese")
                        ElseIf InitValue(1) = Language.繁体中文 Then
                            LoadTreeview("Traditional")
                        Else
                            LoadTreeview("English")
                        End If
                        NetVersion = GetPara("VersionNumber")
                        ' Spaces are removed so that a value such as "1. 2.3.4" still matches the
                        ' four-part pattern in ChkVersionType.
                        NetVersion = NetVersion.Replace(" ", "")

                    Catch ex As Exception
                        Return ReturnInfo.文件格式错误
                    End Try

                Else  '网络不可用
                    Return ReturnInfo.网络连接失败
                End If
            Else '网络不可用
                Return ReturnInfo.网络连接失败
            End If
        Catch we As WebException
            Select Case we.Status
                ' ProtocolError means the server answered with an error status, for example when
                ' the file is not there.
                Case WebExceptionStatus.ProtocolError
                    Return ReturnInfo.软件还未上传
                Case WebExceptionStatus.Timeout
                    Return ReturnInfo.网络连接超时
                Case Else
                    Return ReturnInfo.网络连接失败
            End Select
        Catch ex As Exception
            Return ReturnInfo.网络连接失败
        Finally
            ' The finally block runs on every return above, including the early ones, so the
            ' response is always closed when one was obtained.
            If httpResp IsNot Nothing Then
                httpResp.Close()
            End If
            httpClient.Dispose()
        End Try

        Return ReturnInfo.OK

    End Function


    ''' <summary>
    ''' DocNode must exist, because a root other than "Controller" makes DocNode Nothing and the
    ''' next call throws. The "//" query then searches the whole document, not just under DocNode,
    ''' and returns the first match's text.
    ''' </summary>
    Public Function GetPara(ByVal NodeName As String) As String
        If xmlDoc Is Nothing Then
            Return Nothing
        End If
        Dim DocNode As XmlNode
        DocNode = xmlDoc.SelectSingleNode("Controller")
        xmlNode = DocNode.SelectSingleNode("//" & NodeName)
        GetPara = xmlNode.InnerText
    End Function
    ' 加载 treeview 控件
    Public Sub LoadTreeview(ByVal NodeName As String)
        Dim i As Integer
        Dim xn As XmlNode
        Dim xnList As XmlNodeList
        Dim s As String
        TreeView1.Nodes.Clear()
        ' NodeName is the language section ("Chinese", "Traditional" or "English"). Each element
        ' child becomes a top-level node labelled with its name and its "time" attribute, if it
        ' has one.
        xmlNode = xmlDoc.SelectSingleNode("//" & NodeName)
        If xmlNode IsNot Nothing Then
            xnList = xmlNode.ChildNodes
            i = 0
            s = ""
            For Each xn In xnList
                If xn.NodeType = XmlNodeType.Element Then
                    If xn.Attributes.ItemOf("time") IsNot Nothing Then
                        s = xn.Attributes.ItemOf("time").Value
                    Else
                        s = ""
                    End If
                    Dim bnode As New TreeNode(xn.Name & "  " & s)
                    TreeView1.Nodes.Add(bnode)
                    RecTreeNode(bnode, xn)
                End If
                ' The counter also counts non-element children such as comments, so at most 10
                ' children are examined, not 10 elements.
                i = i + 1
                If i >= 10 Then
                    Exit For
                End If
            Next
        End If
        ' Only the first top-level entry is expanded. With no entries this index throws.
        TreeView1.Nodes(0).ExpandAll()
    End Sub


    '以递归方式加载子节点 

    Private Sub RecTreeNode(ByVal TNode As TreeNode, ByVal XN As XmlNode)
        Dim xn1 As XmlNode
        Dim xnList As XmlNodeList
        ' Only element children become tree nodes. Each is labelled with its InnerText, which
        ' includes the text of all its descendants, and then its own element children are added
        ' beneath it recursively.
        If XN.HasChildNodes Then

            xnList = XN.ChildNodes

            For Each xn1 In xnList

                If xn1.NodeType = XmlNodeType.Element Then

                    Dim TN As New TreeNode(xn1.InnerText)

                    TNode.Nodes.Add(TN)

                    RecTreeNode(TN, xn1)

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Returns 0 when Ver2 is newer, 1 when it is equal or older, 2 when Ver1 is malformed and 3
    ''' when Ver2 is malformed. Ver1 is checked first.
    ''' </summary>
    Public Function ChkVersionType(ByVal Ver1 As String, ByVal Ver2 As String) As Byte
        Dim Ver1_Array() As String
        Dim Ver2_Array() As String
        Dim pattern As String
        Dim ivar As Byte
        ' Exactly four dot-separated digit groups are required, so the loop below can index both
        ' arrays at 0 to 3.
        pattern = "^(\d+\.){3}\d+$"
        Dim myReg As Regex = New Regex(pattern)
        ' A "V" or "v" is removed anywhere in the string, not only at the front, before
        ' validation.
        Ver1 = Trim(Ver1.Replace("V", ""))
        Ver1 = Trim(Ver1.Replace("v", ""))
        Ver2 = Trim(Ver2.Replace("V", ""))
        Ver2 = Trim(Ver2.Replace("v", ""))
        If Not myReg.Match(Ver1).Success Then
            Return 2
        ElseIf Not myReg.Match(Ver2).Success Then
            Return 3
        End If

        Ver1_Array = Ver1.Split(".")
        Ver2_Array = Ver2.Split(".")
        For ivar = 0 To Ver1_Array.Length - 1
            If Val(Ver1_Array(ivar)) < Val(Ver2_Array(ivar)) Then
                Exit For
            ElseIf Val(Ver1_Array(ivar)) > Val(Ver2_Array(ivar)) Then
                Return 1
            End If
        Next
        ' A loop that ran to the end leaves ivar at 4, which means all parts were equal and the
        ' result is 1. An early exit leaves ivar at 3 or less, which means Ver2 is newer and the
        ' result is 0.
        If ivar <= Ver1_Array.Length - 1 Then
            Return 0
        Else
            Return 1
        End If
    End Function

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the vendor site through explorer, the same way Button1 opens the download.
        Shell("explorer.exe  http://www.vendor.example", AppWinStyle.MinimizedFocus, False) '打开默认浏览器
    End Sub
End Class
