Imports System.Data.Odbc
Imports System.IO
Imports System.Net
Imports dortanix

''' <summary>
''' What the program finds when it starts, made once for all tests: a new dortanix.mdb from the
''' schema and its backup databkup.dll in the test folder (the runner's Application.StartupPath and
''' the current directory), and the stand-in web server on a free local port with a folder of
''' pages, which every web request of the program reaches as its proxy.
''' </summary>
Public Module TestBed
    Public Www As String
    Private stub As Process

    Public Sub S_init()
        If stub IsNot Nothing Then Return
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Environment.CurrentDirectory = dir
        File.Delete(Path.Combine(dir, "dortanix.mdb"))
        For Each sql As String In File.ReadAllText(Path.Combine(dir, "dortanix.sql")).Split(";"c)
            If sql.Contains("CREATE") Then F_exec(sql.Substring(sql.IndexOf("CREATE")))
        Next
        File.Copy(Path.Combine(dir, "dortanix.mdb"), Path.Combine(dir, "databkup.dll"), True)
        Www = Path.Combine(dir, "www")
        If Directory.Exists(Www) Then Directory.Delete(Www, True)
        Directory.CreateDirectory(Path.Combine(Www, "softupdate"))
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        stub = Process.Start(New ProcessStartInfo("mono", "webstub.exe " & port & " """ & Www & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        stub.StandardOutput.ReadLine()
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() stub.Kill()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
    End Sub

    '=程序的启动窗体(默认实例: Load 只在第一次显示时运行)=
    Public Function F_start() As Fm_start
        Dim f As Fm_start = dortanix.My.MyProject.Forms.Fm_start
        f.Show()
        Return f
    End Function

    '=把页面放进替身服务器的文件夹=
    Public Sub S_page(ByVal urlPath As String, ByVal text As String)
        Dim f As String = Path.Combine(Www, urlPath)
        Directory.CreateDirectory(Path.GetDirectoryName(f))
        File.WriteAllText(f, text)
    End Sub

    Public Function F_conn() As OdbcConnection
        Dim c As New OdbcConnection(Global.System.Configuration.ConfigurationManager.ConnectionStrings("dortanixConnectionString").ConnectionString)
        c.Open()
        Return c
    End Function

    Public Sub F_exec(ByVal sql As String, ByVal ParamArray values() As Object)
        Using c As OdbcConnection = F_conn(), cmd As New OdbcCommand(sql, c)
            For Each v As Object In values
                cmd.Parameters.AddWithValue("?", v)
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    '=读出一个表的全部开奖: "期号=号码" 按期号排序=
    Public Function F_rows(ByVal table As String) As String()
        Dim r As New List(Of String)
        Using c As OdbcConnection = F_conn(), cmd As New OdbcCommand("SELECT `s0`, `s1` FROM `" & table & "` ORDER BY `s0`", c), rd As OdbcDataReader = cmd.ExecuteReader()
            While rd.Read()
                r.Add(rd(0).ToString & "=" & rd(1).ToString)
            End While
        End Using
        Return r.ToArray()
    End Function
End Module
