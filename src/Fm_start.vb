' Acts as the startup splash form. On load it checks for a newer release, checks that two required
' files sit beside the executable, fills thirteen dataset tables, and then runs a timer that hides
' this form and shows Fm_main. The form also keeps the shared dataset: F_DataSource and F_dbTb
' hand out its binding sources and tables, and S_upMDB writes edits back. S_regSoft checks the
' registration code typed in Fm_reg against a value stored in the registry and against a
' downloaded list. On a match it locks parts of Fm_main and stores the code in the registry.
Imports System.IO
Imports System.Net
Imports System.Net.WebClient
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Text.RegularExpressions

Public Class Fm_start
    Dim KFUN As New KFUN
    ''' <summary>
    ''' Product index passed to the KFUN lookups below to pick the window title, the full name and
    ''' the name used for updates and the registry path.
    ''' </summary>
    Public Lotkd As Integer = KFUN.F_SN
    Public SoftName As String = KFUN.F_softFullName(Lotkd)
    ''' <summary>
    ''' S_upSoft converts this to a Single and subtracts it from the server's version, so it must
    ''' stay a number such as 8.95.
    ''' </summary>
    Public SoftVersion As String = "8.95"
    Private itime As Integer = 0
    Private path1 As String = Application.StartupPath & "\databkup.dll"
    Private path2 As String = Application.StartupPath & "\dortanix.mdb"

    Private Sub start_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = KFUN.F_windText(Lotkd)
        Me.SetStyle(ControlStyles.UserPaint, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        S_upSoft()
        ' Or evaluates both checks. If either file is missing, the timer is stopped and the
        ' application exits before any table is filled.
        If Not My.Computer.FileSystem.FileExists(path1) Or Not My.Computer.FileSystem.FileExists(path2) Then
            Timer1.Stop()
            MsgBox("程序的相关文件已损坏或不存在!" & vbCrLf & "请重新安装程序后再试,或与作者联系!", MsgBoxStyle.Critical, "抱歉...")
            Application.Exit()
            Exit Sub
        End If
        ' Every table is filled before Timer1 starts, so Fm_main is only shown after the dataset
        ' holds data.
        Me.KtjTableAdapter.Fill(Me.Kx5DataSet.ktj)
        Me.KsxTableAdapter.Fill(Me.Kx5DataSet.ksx)
        Me.KshTableAdapter.Fill(Me.Kx5DataSet.ksh)
        Me.KsdTableAdapter.Fill(Me.Kx5DataSet.ksd)
        Me.KlnTableAdapter.Fill(Me.Kx5DataSet.kln)
        Me.KjxTableAdapter.Fill(Me.Kx5DataSet.kjx)
        Me.KjsTableAdapter.Fill(Me.Kx5DataSet.kjs)
        Me.KhbTableAdapter.Fill(Me.Kx5DataSet.khb)
        Me.KgxTableAdapter.Fill(Me.Kx5DataSet.kgx)
        Me.KgdTableAdapter.Fill(Me.Kx5DataSet.kgd)
        Me.KbjTableAdapter.Fill(Me.Kx5DataSet.kbj)
        Me.K155TableAdapter.Fill(Me.Kx5DataSet.k155)
        Me.KhebeiTableAdapter.Fill(Me.Kx5DataSet.khebei)
        Timer1.Start()
    End Sub

    Public Function F_DataSource()
        ' Both this array and F_dbTb list the same thirteen table names in the same order, so
        ' callers can pair element i of one with element i of the other.
        Return New BindingSource() {K155BindingSource, KshBindingSource, KgdBindingSource, KjsBindingSource, KjxBindingSource, KsdBindingSource, KbjBindingSource, KtjBindingSource, KhbBindingSource, KsxBindingSource, KgxBindingSource, KlnBindingSource, KhebeiBindingSource}
    End Function
    Public Function F_dbTb()
        Return New Object() {Kx5DataSet.k155, Kx5DataSet.ksh, Kx5DataSet.kgd, Kx5DataSet.kjs, Kx5DataSet.kjx, Kx5DataSet.ksd, Kx5DataSet.kbj, Kx5DataSet.ktj, Kx5DataSet.khb, Kx5DataSet.ksx, Kx5DataSet.kgx, Kx5DataSet.kln, Kx5DataSet.khebei}
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' itime is checked before it is incremented, so the switch to Fm_main happens on the 101st
        ' tick. Stopping the timer makes the switch run once.
        If itime = 100 Then
            PictureBox1.Enabled = False
            Timer1.Stop()
            Visible = False
            Fm_main.Visible = True
        End If
        itime += 1
    End Sub

    Public Sub S_upMDB()
        ' Validate commits the focused control's edit, and each EndEdit then pushes the pending
        ' row edit into the dataset. UpdateAll must come last, or those edits would not be
        ' written.
        Me.Validate()
        Me.K155BindingSource.EndEdit()
        Me.KshBindingSource.EndEdit()
        Me.KgdBindingSource.EndEdit()
        Me.KjsBindingSource.EndEdit()
        Me.KjxBindingSource.EndEdit()
        Me.KsdBindingSource.EndEdit()
        Me.KbjBindingSource.EndEdit()
        Me.KtjBindingSource.EndEdit()
        Me.KhbBindingSource.EndEdit()
        Me.KsxBindingSource.EndEdit()
        Me.KgxBindingSource.EndEdit()
        Me.KlnBindingSource.EndEdit()
        Me.KhebeiBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.Kx5DataSet)
    End Sub

    Public Sub S_upSoft()
        Fm_main.Text = KFUN.F_softFullName(Lotkd) & Space(1) & "v" & SoftVersion
        Dim path As String = KFUN.F_softVesionUpName(Lotkd)
        Dim url As String = "http://203.0.113.10:8011/softupdate/sfvsion.htm"
        Dim strLine, regex1, regex2, version As String
        Dim match1 As Match = Nothing
        strLine = ""
        version = ""
        ' regex1 matches a trimmed line that starts with the product's update name, then one
        ' whitespace character and at least two more characters. regex2 deletes everything from
        ' the first "<" to the end of the line.
        regex1 = path & "\s{1}.{2,}"
        regex2 = "[<].{2,}"

        Dim req As HttpWebRequest = Nothing
        Dim res As HttpWebResponse = Nothing
        Dim resStream As Stream = Nothing
        Dim reader As StreamReader = Nothing
        ' If the request or read fails before any line matches, the exception is swallowed and
        ' version stays empty, so no notice appears.
        Try
            req = DirectCast(HttpWebRequest.Create(url), HttpWebRequest)
            res = DirectCast(req.GetResponse(), HttpWebResponse)
            If (res.StatusCode = System.Net.HttpStatusCode.OK) Then
                resStream = res.GetResponseStream()
            End If
            reader = New StreamReader(resStream)
            ' Each match overwrites version, so the last matching line in the page wins.
            While reader.Peek >= 0
                strLine = reader.ReadLine
                match1 = Regex.Match(Trim(strLine), regex1)
                If match1.Success Then
                    version = Regex.Replace(match1.Value, regex2, "")
                End If
            End While
            reader.Close()
            res.Close()
        Catch ex As Exception
        End Try
        ' IndexOf is zero-based and Mid is one-based, so +2 starts just after the "v". For "Name
        ' v9.01", IndexOf gives 5, Mid starts at 7, and the result is "9.01".
        version = Mid(version, version.IndexOf("v") + 2, version.Length)
        ' In VB an empty string equals Nothing, so when no release was found the comparison is
        ' skipped.
        If version <> Nothing Then
            Dim s As Single
            s = CSng(version) - CSng(SoftVersion)
            ' For example, 9.01 minus 8.95 gives about 0.06, which is greater than 0, so the
            ' new-release notice is shown.
            If s > 0 Then
                MsgBox("大亨提醒:" & vbCrLf & vbCrLf & "    新版[v" & version & "]已发布,请及时更新!" & vbCrLf & vbCrLf & "    > 注册用户请从注册邮箱收取邮件;" & vbCrLf & "    > 试用版可从官网直接下载。", vbInformation, "新版可用...")
            End If
        End If
    End Sub

    Public Sub S_regSoft()
        Dim strLine As String = ""
        Dim reg1, path As String
        Dim vison As String = Fm_reg.T_regcodes.Text
        reg1 = KFUN.F_softVesionUpName(Lotkd)
        path = "software\microsoft\windows\CurrentVersion\" & reg1 & "\version"
        Dim regkey As String = "HKEY_LOCAL_MACHINE\software\microsoft\windows\CurrentVersion\" & reg1 & "\version"
        Dim url As String = "http://203.0.113.10:8011/softupdate/regblack.htm"
        Dim vison1 As String = ""
        Dim regex1, regex2, regex3 As String
        ' regex1 matches a code of 15 or more digits, the letter l and 2 or more digits, followed
        ' by "<" and text. regex2 matches "k", non-digits, then 8 or more digits before "<".
        ' regex3 strips the text from "<" onward, leaving the bare code to compare.
        regex1 = "\b\d{15,}[l]\d{2,}[<].{2,}"
        regex2 = "\b[k]\D{1,}\d{8,}[<].{2,}"
        regex3 = "[<].{2,}"
        Dim req As HttpWebRequest = Nothing
        Dim res As HttpWebResponse = Nothing
        Dim resStream As Stream = Nothing
        Dim reader As StreamReader = Nothing
        Dim match1 As Match = Nothing
        Dim match2 As Match = Nothing
        Dim vc As Integer = 0
        Try
            vison1 = My.Computer.Registry.GetValue(regkey, "novison", Nothing)
        Catch ex As Exception
        End Try
        ' A code already stored under novison is treated as matched without any network request.
        If vison1 = vison Then
            vc = 1
        Else
            Try
                req = DirectCast(HttpWebRequest.Create(url), HttpWebRequest)
                res = DirectCast(req.GetResponse(), HttpWebResponse)
                If (res.StatusCode = System.Net.HttpStatusCode.OK) Then
                    resStream = res.GetResponseStream()
                End If
                reader = New StreamReader(resStream)
                While reader.Peek >= 0
                    strLine = Trim(reader.ReadLine)
                    match1 = Regex.Match(strLine, regex1)
                    match2 = Regex.Match(strLine, regex2)
                    If match1.Success Then
                        If Trim(Regex.Replace(match1.Value, regex3, "")) = vison Then
                            vc = 1
                            ' The jump leaves the loop at the first listed code equal to the typed
                            ' one.
                            GoTo tt
                        End If
                    End If
                    If match2.Success Then
                        If Trim(Regex.Replace(match2.Value, regex3, "")) = vison Then
                            vc = 1
                            GoTo tt
                        End If
                    End If
                End While
tt:
            Catch ex As Exception
            End Try
        End If
        If reader IsNot Nothing Then reader.Close()
        If res IsNot Nothing Then res.Close()
        ' On a match the main form's timers stop and its panels and toolbar are disabled.
        If vc > 0 Then
            Fm_main.Timer1.Stop()
            Fm_main.Timer2.Stop()
            Fm_main.Panel1.Enabled = False
            Fm_main.Panel10.Enabled = False
            Fm_main.Ts1.Enabled = False
            ' The key is created before the value is set. Storing the code lets the next check
            ' match it locally.
            My.Computer.Registry.LocalMachine.CreateSubKey(path)
            My.Computer.Registry.SetValue(regkey, "novison", vison)
            KFUN.S_MsgA("此机器的注册码已经注销," & vbCrLf & "如需注册,可与作者联系!")
        End If
    End Sub

End Class
