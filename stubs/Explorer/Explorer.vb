' explorer: a stand-in for Windows' explorer.exe, which Frm_UpDate starts with
' Shell("explorer.exe  " & address) to hand an address to the default browser (升级's download,
' 访问官网's link). It fetches the address over HTTP, saves what it gets in the downloads folder
' ($XDG_DOWNLOAD_DIR, otherwise ~/Downloads) under the address's last part, prints the saved
' path, and ends; an address it can't fetch prints "cannot reach ADDRESS" and ends with code 1.
Imports System.IO
Imports System.Net

Friend Module Explorer

    Function Main(ByVal args() As String) As Integer
        Dim address As String = String.Join(" ", args).Trim()
        Dim folder As String = Environment.GetEnvironmentVariable("XDG_DOWNLOAD_DIR")
        If String.IsNullOrEmpty(folder) Then
            folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads")
        End If
        Dim name As String = Path.GetFileName(New Uri(address).AbsolutePath)
        If name = "" Then name = "index.html"
        Dim saved As String = Path.Combine(folder, name)
        Dim got() As Byte
        Try
            Using web As New WebClient
                got = web.DownloadData(address)
            End Using
        Catch ex As WebException
            Console.WriteLine("cannot reach " & address)
            Return 1
        End Try
        Directory.CreateDirectory(folder)
        File.WriteAllBytes(saved, got)
        Console.WriteLine(saved)
        Return 0
    End Function
End Module
