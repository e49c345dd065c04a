' Builds a repeat-history table in the Dgw_v grid and provides a set of number-derivation
' functions for the form. S_TJ_HisX copies a chosen window of issues from Dgw_d into Dgw_v. For
' each issue it counts how often the same key (the whole result, or its leading two or three
' numbers, as written or passed through KFUN.F_sortstr) occurs in rows of lower index. It then
' appends a summary with the repeat ratio. The F_JH_ functions and F_gs_weikill interleave a fixed
' digit string with the characters of their input and sum the digit values over a stretch of that
' text. They reduce the sum with Mod and use the remainder either directly as a digit or as an
' index into a small table, and several of them pass the pick through KFUN.F_sortstr before
' returning; all their variables are local, so calls share no state.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' s selects the key compared between issues: 0 uses the whole result, 1 and 3 the first five
    ''' or eight characters as they stand, 2 and 4 the same characters passed through KFUN.F_sortstr
    ''' with mode 1.
    ''' </summary>
    Private Sub S_TJ_HisX(ByVal s As Integer)
        Dim I, J, NO As Integer
        Dim hit As Integer
        Dim Cid As Integer

        Dim ci As Integer
        Dim Di As Integer

        ' Setting both counts to zero drops the previous table, so each call rebuilds Dgw_v from
        ' nothing.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Cid = 0
        Di = 0
        hit = 0
        Dim ii As Integer
        Dim jj As Integer
        ' Dcol(3) holds four columns: issue number, result, repeat count and the list of issues
        ' where the key repeated.
        Dim Dcol(3) As DataGridViewTextBoxColumn

        For I = 0 To Dcol.Length - 1
            Dcol(I) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(Dcol(I))
        Next
        Dgw_v.Columns(0).Width = 65 : Dgw_v.Columns(1).Width = 110 : Dgw_v.Columns(2).Width = 135
        Dgw_v.Columns(0).DividerWidth = 1 : Dgw_v.Columns(2).DividerWidth = 1

        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan

        Dim Po, sNO, sv, sv1, sT2 As String

        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        '再要搜索的有效期数
        For I = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                Di = Di + 1
            End If
        Next
        ' J is the window size: 50 when the combo is blank or shows the dash placeholder, every
        ' counted row for 全部, otherwise its numeric value; Val of non-numeric text gives 0.
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            J = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            J = Di
        Else
            J = Val(Cmb_d_q.Text)
        End If
        sNO = ""
        Po = ""
        sT2 = ""
        sv1 = ""
        sv = ""
        For I = 0 To Dgw_d.RowCount - 1
            If Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                Cid = Cid + 1
                sNO = Dgw_d.Rows(I).Cells(0).Value
                sT2 = Dgw_d.Rows(I).Cells(1).Value
                ' Only the last J non-empty rows are copied. With Di = 120 and J = 50, rows with
                ' Cid 71 to 120 are copied; if J exceeds Di every row is copied, and J = 0 copies
                ' none.
                If Cid > Di - J Then
                    Dgw_v.Rows.Add(sNO, sT2)
                End If
            End If
        Next

        ' The bar advances one step per 100 rows handled, so Maximum is the number of whole
        ' hundreds plus one; 250 rows give Maximum 3 and a last value of 2.
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_v.RowCount / 100) + 1
        ii = 0
        jj = 0
        sT2 = "" : sv1 = "" : sv = ""
        '从最后期向最开始期进行指标统计
        For Cid = Dgw_v.RowCount - 1 To 0 Step -1
            ii = ii + 1
            ci = 0
            ' For results written as two-digit numbers with single separators, five characters are
            ' the first two numbers and eight the first three.
            If s = 0 Then  '开奖号
                sv1 = Dgw_v.Rows(Cid).Cells(1).Value.ToString
                sv1 = KFUN.F_sortstr(sv1, 1)
            ElseIf s = 1 Then '前二直选
                sv1 = Mid(Dgw_v.Rows(Cid).Cells(1).Value.ToString, 1, 5)
            ElseIf s = 2 Then '前二组选
                sv1 = Mid(Dgw_v.Rows(Cid).Cells(1).Value.ToString, 1, 5)
                sv1 = KFUN.F_sortstr(sv1, 1)
            ElseIf s = 3 Then '前三直选
                sv1 = Mid(Dgw_v.Rows(Cid).Cells(1).Value.ToString, 1, 8)
            ElseIf s = 4 Then '前三组选
                sv1 = Mid(Dgw_v.Rows(Cid).Cells(1).Value.ToString, 1, 8)
                sv1 = KFUN.F_sortstr(sv1, 1)
            End If
            sT2 = ""
            If Cid - 1 >= 0 Then
                ' J is reused here as the inner index; its window-size value is not needed after
                ' the copy above. The key of every earlier row is rebuilt the same way as sv1, so
                ' the work grows with the square of the row count.
                For J = Cid - 1 To 0 Step -1
                    If s = 0 Then
                        sv = Dgw_v.Rows(J).Cells(1).Value.ToString
                        sv = KFUN.F_sortstr(sv, 1)
                    ElseIf s = 1 Then
                        sv = Mid(Dgw_v.Rows(J).Cells(1).Value.ToString, 1, 5)
                    ElseIf s = 2 Then
                        sv = Mid(Dgw_v.Rows(J).Cells(1).Value.ToString, 1, 5)
                        sv = KFUN.F_sortstr(sv, 1)
                    ElseIf s = 3 Then
                        sv = Mid(Dgw_v.Rows(J).Cells(1).Value.ToString, 1, 8)
                    ElseIf s = 4 Then
                        sv = Mid(Dgw_v.Rows(J).Cells(1).Value.ToString, 1, 8)
                        sv = KFUN.F_sortstr(sv, 1)
                    End If
                    ' Each match adds one to ci and appends that row's issue number and a
                    ' comma-space to sT2. J counts down, so the nearest earlier issue is listed
                    ' first.
                    If sv1 = sv Then
                        ci = ci + 1
                        sT2 = sT2 & Dgw_v.Rows(J).Cells(0).Value & ", "
                    End If
                Next
            End If
            ' hit counts rows with at least one earlier match, not the total number of matches; it
            ' is the numerator of the ratio below.
            If ci > 0 Then '有重号
                hit = hit + 1
            End If
            Dgw_v.Rows(Cid).Cells(2).Value = ci
            Dgw_v.Rows(Cid).Cells(3).Value = sT2
            If ii Mod 100 = 0 Then
                jj = jj + 1
                Bar.Value = jj
            End If
        Next
        ' Counts are coloured before the summary rows are added, so only data rows are checked.
        For Cid = 0 To Dgw_v.RowCount - 1
            If Val(Dgw_v.Rows(Cid).Cells(2).Value) > 0 Then
                Dgw_v.Rows(Cid).Cells(2).Style.ForeColor = Color.Red
            End If
        Next
        ' With sorting off, the rows keep the order they were built in and the summary rows stay
        ' at the bottom.
        For Cid = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(Cid).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(Cid).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        ' The last column holds issue lists of varying length, so it is left-aligned while the
        ' others are centred.
        Dgw_v.Columns(Dgw_v.ColumnCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


        sT2 = ""
        If s = 0 Then  '开奖号
            sT2 = "开奖号"
        ElseIf s = 1 Then '前二直选
            sT2 = "前二直选"
        ElseIf s = 2 Then '前二组选
            sT2 = "前二组选"
        ElseIf s = 3 Then '前三直选
            sT2 = "前三直选"
        ElseIf s = 4 Then '前三组选
            sT2 = "前三组选"
        End If

        ' ii in the headers is the number of issues actually compared, which is smaller than the
        ' combo value when fewer rows exist.
        Dgw_v.Columns(2).HeaderText = "近【" & ii & "】期内" & vbCrLf & "本期" & sT2 & "重现次数"
        Dgw_v.Columns(3).HeaderText = "近【" & ii & "】期内" & vbCrLf & "本期" & sT2 & "重现期期号"

        ' For example, hit 12 of ii 50 gives "  24%", rounded to a whole number and padded to four
        ' characters. With no rows counted it shows "   0%".
        sNO = Format(hit / Math.Max(ii, 1) * 100, "0").PadLeft(4) & "%"
        ' Three rows are appended below the data: a label row, a caption row, and a row that holds
        ' the ratio in column 2 and the description.
        Dgw_v.Rows.Add("开奖期")
        Dgw_v.Rows.Add("数据:", "统计期数: " & ii, "重出比率", "          功能说明")
        Dgw_v.Rows.Add("", "", sNO, "   检验当期的" & sT2 & ",在选定的开奖历史范围内是否整体重现。")
        Dgw_v.Rows(Dgw_v.RowCount - 1).Height = 30

        ' The loop covers only the last two rows, the caption row and the ratio row.
        For Cid = Dgw_v.RowCount - 1 To Dgw_v.RowCount - 2 Step -1
            For I = 0 To Dgw_v.ColumnCount - 1
                Dgw_v.Rows(Cid).Cells(I).Style.BackColor = Color.Khaki
            Next
        Next

        Bar.Value = 0
        Bar.Visible = False
        ' Selecting the first cell of the last row scrolls the grid down to the summary.
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub

    ''' <summary>
    ''' Returns one of the numbers 01 to 15 that slast does not contain. slast is read every third
    ''' character as a two-digit value, so it must be written like "01 04 07", and each value read
    ''' marks its entry in b.
    ''' </summary>
    Function F_JH_km_A(ByVal slast As String, ByVal str As String)  '求矩阵的介号 
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(15) As Integer
        For I = 1 To slast.Length Step 3 '得到当期的斜域（本例只能用3码进行运算）         '1369 
            b(Val(Mid(slast, I, 2))) = 1   '将当期的码对应的位标为 1                     '1000000000100000000010000000001
        Next
        ' c lists the unmarked numbers in ascending order as two-digit text. With slast = "01 04
        ' 07 10 13", the ten unmarked numbers 02, 03, 05, 06, 08, 09, 11, 12, 14 and 15 fill c(0)
        ' to c(9).
        Dim c(9) As String '找出前期0在的位置
        For I = 1 To 15
            If b(I) = 0 Then '保持a()的顺序
                hit = hit + 1
                c(hit - 1) = I.ToString("00")  '将每个位转为2码
            End If
        Next
        Dim f1, f2 As String '将前期数据结合旁域形成纵域            '596816497                       '157917178             
        f1 = "268934678429786512891972674952451815945766785971637852975256782366427572738458738927582467865375859716732459"
        f2 = ""
        ' Each pair is an f1 digit followed by a str character, for every J > I. Only the first
        ' Len(str) - 1 digits of f1 take part, and f2 has Len(str) * (Len(str) - 1) characters; a
        ' 14-character str gives 91 pairs, or 182 characters.
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        '根据结果判断的数字(5个)，求总合 个位数='0'
        For I = 5 To f2.Length - 74
            ' hit still holds the count of unmarked numbers, so the sum starts from that count
            ' rather than from 0. Separators in str become characters of f2, and Val of a space is
            ' 0, so only digits add to the sum. If f2 has fewer than 79 characters the loop does
            ' not run.
            hit = hit + Val(Mid(f2, I, 1))
        Next
        ' hit Mod 10 is 0 to 9 and indexes c; in the example above a remainder of 3 returns "06".
        hit = hit Mod 10
        f2 = c(hit)
        Return Trim(f2)
    End Function
    ''' <summary>
    ''' Returns two numbers as "nn nn", one from 01 to 05 (table b) and one from 06 to 11 (table c).
    ''' Each is chosen by its own sum over a different stretch of the interleaved text.
    ''' </summary>
    Function F_JH_Dan_115(ByVal str As String)
        Dim I, J As Integer
        Dim b(4) As String
        b(0) = "05" : b(1) = "01" : b(2) = "03" : b(3) = "04" : b(4) = "02"
        Dim c(5) As String
        c(0) = "10" : c(1) = "08" : c(2) = "09" : c(3) = "06" : c(4) = "11" : c(5) = "07"
        Dim hit(1) As String
        Dim f1, f2 As String
        f1 = "971637852975256782366268934678429786512845873897585971679197267495245181594576275824678653678542757273832459"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' The first sum runs from character 5 to the third-last character. The second runs
        ' backward from the seventh-last character to character 40, so it stays zero when f2 has
        ' fewer than 46 characters.
        For I = 5 To f2.Length - 2
            hit(0) = hit(0) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 6 To 40 Step -1
            hit(1) = hit(1) + Val(Mid(f2, I, 1))
        Next
        ' Sums of digit values are never negative, so Mod 5 and Mod 6 keep the indexes inside b
        ' and c.
        hit(0) = hit(0) Mod 5
        hit(1) = hit(1) Mod 6
        Return Trim(b(hit(0)) & " " & c(hit(1)))
    End Function

    ''' <summary>
    ''' Same shape as F_JH_Dan_115 with larger tables: one number from 01 to 07 and one from 08 to
    ''' 15, returned as "nn nn".
    ''' </summary>
    Function F_JH_Dan_155(ByVal str As String)
        Dim I, J As Integer
        Dim b(6) As String
        b(0) = "04" : b(1) = "07" : b(2) = "02" : b(3) = "05" : b(4) = "01" : b(5) = "06" : b(6) = "03"
        Dim c(7) As String
        c(0) = "12" : c(1) = "09" : c(2) = "15" : c(3) = "10" : c(4) = "08" : c(5) = "13" : c(6) = "11" : c(7) = "14"
        Dim hit(1) As Integer
        Dim f1, f2 As String
        f1 = "63496962869846765947781893542585821244822499949668163249101221297237634456266683473836647524295038112458937133199573734132"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' hit(0) picks one of the seven entries of b (01 to 07) with Mod 7, and hit(1) one of the
        ' eight entries of c (08 to 15) with Mod 8.
        For I = 4 To f2.Length - 3
            hit(0) = hit(0) + Val(Mid(f2, I, 1))
        Next
        ' The backward sum needs at least 38 characters in f2; below that hit(1) stays 0 and c(0),
        ' "12", is picked.
        For I = f2.Length - 5 To 33 Step -1
            hit(1) = hit(1) + Val(Mid(f2, I, 1))
        Next
        hit(0) = hit(0) Mod 7
        hit(1) = hit(1) Mod 8
        Return Trim(b(hit(0)) & " " & c(hit(1)))
    End Function

    ''' <summary>
    ''' Returns one span from b as text; b lists 6 to 14 in a fixed shuffled order, so a given
    ''' remainder always maps to the same span.
    ''' </summary>
    Function F_JH_kuadu_A(ByVal str As String)  '	跨度
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(8) As String
        b(0) = "10" : b(1) = "13" : b(2) = "8" : b(3) = "9" : b(4) = "6" : b(5) = "11" : b(6) = "7" : b(7) = "14" : b(8) = "12"
        Dim f, f1, f2 As String
        f1 = "97826569946989778525897462978314245378797346884663456975568646596725652933568974458796659445"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' Sums backward from the fifth-last character to character 40; with fewer than 45
        ' characters in f2 the sum is 0 and "10" is returned.
        For I = f2.Length - 5 To 40 Step -1
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 9
        f2 = b(hit)
        Return Trim(f2)

    End Function

    ''' <summary>
    ''' Like F_JH_kuadu_A, with its own digit string and a six-entry table of spans 5 to 10.
    ''' </summary>
    Function F_JH_kuadu_B(ByVal str As String)  '	跨度
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(5) As String
        b(0) = "8" : b(1) = "6" : b(2) = "10" : b(3) = "5" : b(4) = "9" : b(5) = "7"
        Dim f1, f2 As String
        f1 = "698752227373396357781637626748614337979668744389518627394381621786544769472459237386166784452213699427973459239537196"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' Runs only when f2 has at least 34 characters; for a 14-character str it covers
        ' characters 178 down to 30.
        For I = f2.Length - 4 To 30 Step -1
            hit = hit + Val(Mid(f2, I, 1))
        Next
        ' Mod 6 matches the six entries of b, the 11-ball spans 5 to 10.
        hit = hit Mod 6
        f2 = b(hit)
        Return Trim(f2)
    End Function


    ''' <summary>
    ''' Returns one of "2" to "7" from b. The interleaved text is built in c from the digit string
    ''' d, with the same pairing as the other functions.
    ''' </summary>
    Function F_JH_scat_A(ByVal str As String) As Object '三砸特色(直选试机号，换行0。组选试机号，号码和值 和值求余6取值和法则表

        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(5) As String
        b(0) = "2" : b(1) = "3" : b(2) = "6" : b(3) = "5" : b(4) = "4" : b(5) = "7"
        Dim c As String
        Dim d As String
        d = "568189753679451597659312685689781642452245997633594664823267879035712321689356497943578636597896215579716841974595874987225986496"
        c = ""
        For I = 1 To d.Length
            For J = 1 To str.Length
                If J > I Then
                    c = c & Mid(d, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' Sums from character 14 to the second-last; Mod 6 then picks from b, so the Object result
        ' is one of b's strings.
        For I = 14 To c.Length - 1
            hit = hit + Val(Mid(c, I, 1))
        Next
        hit = hit Mod 6
        Return b(hit)
    End Function

    ''' <summary>
    ''' Same scheme as F_JH_scat_A, with its own digit string and a five-entry table.
    ''' </summary>
    Function F_JH_scat_B(ByVal str As String) As Object '散度

        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(4) As String
        ' An 11-ball draw has a scatter of 1 to 7; b holds 1 to 5.
        b(0) = "3" : b(1) = "2" : b(2) = "5" : b(3) = "1" : b(4) = "4"
        Dim c As String
        Dim d As String
        d = "9116679272845788934593647112317886618857971447437685143949112174161896519551392868277133325917303333254253771135766"
        c = ""
        For I = 1 To d.Length
            For J = 1 To str.Length
                If J > I Then
                    c = c & Mid(d, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' Sums from character 9 to the third-last; Mod 5 matches the five entries of b.
        For I = 9 To c.Length - 3
            hit = hit + Val(Mid(c, I, 1))
        Next
        hit = hit Mod 5
        Return b(hit)
    End Function


    ''' <summary>
    ''' b holds "4" to "10" in order, so the result is the remainder plus 4, returned as text.
    ''' </summary>
    Function F_JH_jianju_A(ByVal str As String)  '间距
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(6) As String
        For I = 0 To 6
            b(I) = (I + 4).ToString
        Next
        Dim f1, f2 As String
        f1 = "981621282467234655812641516794934857797593455664879894387881593264515789238948546845657151679466674897156912545556"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' The backward sum from the third-last character to character 12 needs at least 15
        ' characters; a sum of 45 gives 45 Mod 7 = 3 and returns "7".
        For I = f2.Length - 3 To 12 Step -1
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 7
        f2 = b(hit)
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Like F_JH_jianju_A, but with a five-entry table that starts at 2.
    ''' </summary>
    Function F_JH_jianju_B(ByVal str As String)  '间距
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(4) As String
        ' b holds "2" to "6", one entry per remainder of Mod 5; an 11-ball draw has 0 to 6.
        For I = 0 To 4
            b(I) = (I + 2).ToString
        Next
        Dim f1, f2 As String
        f1 = "51592229559245515388536728536745497793182139641664644659484189721596861319163196297378280579715287"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' A sum of 38 gives 38 Mod 5 = 3, returned as "5"; f2 needs at least 21 characters for the
        ' loop to run.
        For I = f2.Length - 5 To 16 Step -1
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 5
        f2 = b(hit)
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Returns the last digit of a digit sum as text, 0 to 9, with no lookup table.
    ''' </summary>
    Function F_JH_hew_A(ByVal str As String)  '合尾
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim f1, f2 As String
        f1 = "94387871343656846674892348575785445264598246728941516793465789516212893455646915487812645189797523955"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' Sums backward from the sixth-last character to character 7; a sum of 123 returns "3".
        For I = f2.Length - 6 To 7 Step -1
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 10
        f2 = hit.ToString
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Same as F_JH_hew_A with its own digit string, summed from the third-last character down to
    ''' character 11.
    ''' </summary>
    Function F_JH_hew_B(ByVal str As String)  '合尾
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim f1, f2 As String
        f1 = "2772146688637216981974272171149188972937756813344870471193557542512119275474214306833961217219424631983644891575209464867"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = f2.Length - 3 To 11 Step -1
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 10
        f2 = hit.ToString
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Returns a single digit 0 to 9. The range starts at the fourth-last character and stops at
    ''' character 46, so f2 needs at least 50 characters or the result is "0".
    ''' </summary>
    Function F_JH_swhe_A(ByVal str As String)  '十位与个位和

        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim f1, f2 As String
        f1 = "545915649946526569747465656479873297003484356548791581265485628752641641685546897466215096549829674345"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = f2.Length - 4 To 46 Step -1
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 10
        f2 = hit.ToString
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Also returns a single digit, summed forward from character 8 to the twelfth-last; f2 needs
    ''' at least 20 characters for the loop to run.
    ''' </summary>
    Function F_JH_swhe_B(ByVal str As String)  '1/5合

        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim f1, f2 As String
        f1 = "9542489528259234635485558553173592672568333894637295173026345796596851876186941437837849275871777732768655118971"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = 8 To f2.Length - 12
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 10
        f2 = hit.ToString
        Return Trim(f2)
    End Function
    ''' <summary>
    ''' b holds the integers 2 to 11, so the result is the remainder plus 2, returned as text.
    ''' </summary>
    Function F_JH_24ca_A(ByVal str As String)  '24AC
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(9) As Integer
        For I = 0 To 9
            b(I) = I + 2
        Next
        Dim f, f1, f2 As String
        f1 = "35689454256977852245956256787454698973896475653468978846978265692297851594456293745485679742389752494"
        f2 = ""
        ' Unlike most functions here, each pair puts the str character before the f1 digit.
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(str, J, 1) & Mid(f1, I, 1)
                End If
            Next
        Next
        ' The fixed range 3 to 49 does not depend on the length of f2; positions past its end give
        ' an empty Mid result, which Val reads as 0.
        For I = 3 To 49
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 10
        f2 = b(hit)
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Same as F_JH_24ca_A with its own digit string and six values, "2" to "7".
    ''' </summary>
    Function F_JH_24ca_B(ByVal str As String)  '24AC
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(5) As String
        ' b holds "2" to "7"; the 2nd and 4th of an 11-ball draw differ by 2 to 8.
        For I = 0 To 5
            b(I) = (I + 2).ToString
        Next
        Dim f1, f2 As String
        f1 = "83384577698442829785519737631132755163887886848685266173657314776476946942311416658376915912383177"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    ' As in F_JH_24ca_A, each pair puts the str character before the f1 digit.
                    f2 = f2 & Mid(str, J, 1) & Mid(f1, I, 1)
                End If
            Next
        Next
        ' Another fixed range, positions 5 to 53; any position beyond the end of f2 adds 0.
        For I = 5 To 53
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 6
        f2 = b(hit)
        Return Trim(f2)
    End Function


    ''' <summary>
    ''' Returns a digit 0 to 9: the sum of characters from the second-last down to character 4, Mod
    ''' 10.
    ''' </summary>
    Function F_JH_wwjihe_A(ByVal str As String) '万位与十位和
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim f, f1, f2 As String

        f1 = "974832457463456987993357785228974455679445688541395679865655989756563315468974245676854589345562548764572541548776560658442157968375"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = f2.Length - 2 To 4 Step -1
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 10
        f2 = hit.ToString
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Same as F_JH_wwjihe_A with its own digit string, summed from the fifth-last character down
    ''' to character 6.
    ''' </summary>
    Function F_JH_wwjihe_B(ByVal str As String) '尾位积合
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim f1, f2 As String

        f1 = "686937457498773136372998969437138729591214563157238767513616819793434615436463077748891184268245974687777796167"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = f2.Length - 5 To 6 Step -1
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 10
        f2 = hit.ToString
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Returns one of 06 to 11 from b as two-digit text.
    ''' </summary>
    Function F_JH_zhong_A(ByVal str As String)  '中位
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(5) As String
        b(0) = "08" : b(1) = "11" : b(2) = "09" : b(3) = "06" : b(4) = "10" : b(5) = "07"
        Dim f1, f2 As String

        f1 = "6979565454854332545748456167485975434548418967483564967862564632645978120154879562659463454632689713357946"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' Sums from character 4 to the eleventh-last, then reduces twice. A sum of 47 gives 47 Mod
        ' 10 = 7, then 7 Mod 6 = 1, which picks "11".
        For I = 4 To f2.Length - 11
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 10
        hit = hit Mod 6
        Return Trim(b(hit))
    End Function

    ''' <summary>
    ''' Same as F_JH_zhong_A, with b holding 04 to 09 and a sum from character 6 to the ninth-last.
    ''' </summary>
    Function F_JH_zhong_B(ByVal str As String)  '中位
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(5) As String
        ' The middle number of an 11-ball draw is 03 to 09; b holds 04 to 09.
        b(0) = "06" : b(1) = "04" : b(2) = "08" : b(3) = "05" : b(4) = "09" : b(5) = "07"
        Dim f1, f2 As String

        f1 = "2249751278198322598327622289367177196449449343194872203366929238323298691918891619571163575394981329796516814883234"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = 6 To f2.Length - 9
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 10
        ' As in F_JH_zhong_A, Mod 10 then Mod 6 makes b(0) to b(3) twice as likely.
        hit = hit Mod 6
        Return Trim(b(hit))
    End Function
    ''' <summary>
    ''' Builds three digits by taking one from each group in b, with each group indexed by its own
    ''' sum over a different stretch of f2. The digits then go through KFUN.F_sortstr with mode 2.
    ''' The groups share no digit, so the three picks always differ.
    ''' </summary>
    Function F_JH_cuwei_A(ByVal str As String)  '错位(直选试机号百位-1，十位-2，个位-3, 换行0。组选试机号-1，号码和值 和值求余6取值和法则表
        Dim I, J As Integer
        Dim b(2) As String
        b(0) = "2079" : b(1) = "154" : b(2) = "638"
        Dim c(2) As Integer
        Dim f, f1, f2 As String
        f1 = "345697813974589845256469836367578971546947932547824578824216973352453412573897456897248165259294"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' c(0) sums from character 4 to the 21st-last, c(1) the fixed characters 2 to 57, and c(2)
        ' runs backward from the fifth-last character to character 10.
        For I = 4 To f2.Length - 21
            c(0) = c(0) + Val(Mid(f2, I, 1))
        Next
        For I = 2 To 57
            c(1) = c(1) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 5 To 10 Step -1
            c(2) = c(2) + Val(Mid(f2, I, 1))
        Next
        f2 = ""
        ' Mod 4 matches the four digits of b(0); Mod 3 matches the three digits of b(1) and b(2).
        c(0) = c(0) Mod 4
        For I = 1 To 2
            c(I) = c(I) Mod 3
        Next
        ' Mid with c(I) + 1 turns the 0-based remainder into a 1-based position. Sums of 5, 7 and
        ' 4 give remainders 1, 1 and 1, which pick "0", "5" and "3", so "053" goes to F_sortstr.
        For I = 0 To 2
            f2 = f2 & Mid(b(I), c(I) + 1, 1)
        Next
        f2 = KFUN.F_sortstr(f2, 2)
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Same scheme as F_JH_cuwei_A with the groups "1846", "092" and "573", which also share no
    ''' digit.
    ''' </summary>
    Function F_JH_cuwei_B(ByVal str As String)  '出尾
        Dim I, J As Integer
        Dim b(2) As String
        b(0) = "1846" : b(1) = "092" : b(2) = "573"
        Dim c(2) As Integer
        Dim f1, f2 As String
        f1 = "85834923237417167597789875714173517663113305225418632266351185368943498742249484158714836384278701323"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' c(0) sums from character 6 to the 17th-last, c(1) the fixed characters 3 to 52, and c(2)
        ' runs backward from the seventh-last character to character 12.
        For I = 6 To f2.Length - 17
            c(0) = c(0) + Val(Mid(f2, I, 1))
        Next
        For I = 3 To 52
            c(1) = c(1) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 7 To 12 Step -1
            c(2) = c(2) + Val(Mid(f2, I, 1))
        Next
        f2 = ""
        ' One tail digit from each group of b: four in b(0), three in b(1) and b(2).
        c(0) = c(0) Mod 4
        For I = 1 To 2
            c(I) = c(I) Mod 3
        Next
        For I = 0 To 2
            f2 = f2 & Mid(b(I), c(I) + 1, 1)
        Next
        f2 = KFUN.F_sortstr(f2, 2)
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Returns a pair "nn/nn": one number from 01 to 05 and one from 11 to 15, each chosen by Mod 5
    ''' of its own sum.
    ''' </summary>
    Function F_JH_swpd_A(ByVal str As String) '十位/个位

        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim a(1) As Integer
        Dim b(4) As String
        b(0) = "04" : b(1) = "03" : b(2) = "02" : b(3) = "05" : b(4) = "01"
        Dim c(4) As String
        c(0) = "13" : c(1) = "12" : c(2) = "15" : c(3) = "11" : c(4) = "14"
        Dim f1, f2 As String
        f1 = "545157521984678646456985465445465911687872687165943265451575278638745469165547829715497327985487682687165943295"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = 23 To f2.Length - 9
            a(0) = a(0) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 4 To 11 Step -1
            a(1) = a(1) + Val(Mid(f2, I, 1))
        Next
        For I = 0 To 1
            a(I) = a(I) Mod 5
        Next
        ' The two picks are joined with a space, passed to KFUN.F_sortstr with mode 1, and rebuilt
        ' from characters 1-2 and 4-5 with a slash. Remainders 2 and 3 give "02" from b and "11"
        ' from c, so the text before sorting is "02 11".
        f2 = b(a(0)) & " " & c(a(1))
        f2 = KFUN.F_sortstr(f2, 1)
        Return Trim(Mid(f2, 1, 2) & "/" & Mid(f2, 4, 2))
    End Function

    ''' <summary>
    ''' Same as F_JH_swpd_A, with tables 01 to 05 and 07 to 11 and different sum ranges; the output
    ''' is also "nn/nn".
    ''' </summary>
    Function F_JH_swpd_B(ByVal str As String) '首/尾

        Dim I, J As Integer
        Dim a(1) As Integer
        ' b holds the five likeliest first numbers of an 11-ball draw, c the five likeliest last.
        Dim b(4) As String
        b(0) = "02" : b(1) = "04" : b(2) = "01" : b(3) = "05" : b(4) = "03"
        Dim c(4) As String
        c(0) = "10" : c(1) = "08" : c(2) = "11" : c(3) = "07" : c(4) = "09"
        Dim f1, f2 As String
        f1 = "377636832174824196268252549829648327139495847947429642787249853657531422896815597734712233853648462371285"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' a(0) sums from character 17 to the seventh-last, and a(1) runs backward from the
        ' sixth-last character to character 9; Mod 5 on each gives the indexes into b and c.
        For I = 17 To f2.Length - 7
            a(0) = a(0) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 6 To 9 Step -1
            a(1) = a(1) + Val(Mid(f2, I, 1))
        Next
        For I = 0 To 1
            a(I) = a(I) Mod 5
        Next
        f2 = b(a(0)) & " " & c(a(1))
        f2 = KFUN.F_sortstr(f2, 1)
        Return Trim(Mid(f2, 1, 2) & "/" & Mid(f2, 4, 2))
    End Function

    ''' <summary>
    ''' Returns one of five odd:even ratio texts from b, chosen by Mod 5 of a single sum.
    ''' </summary>
    Function F_JH_jrb_A(ByVal str As String)
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(4) As String
        b(0) = "2:3" : b(1) = "1:4" : b(2) = "3:2" : b(3) = "4:1" : b(4) = "5:0"
        Dim f, f1, f2 As String
        f1 = "554782971549754515752985416871659168268716594872687165943265451575198467864645632798548727863874546932654454695"
        f2 = ""
        f = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' The range needs f2 to have at least 51 characters; otherwise hit stays 0 and "2:3" is
        ' returned.
        For I = 5 To f2.Length - 46
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 5
        Return Trim(b(hit))
    End Function

    ''' <summary>
    ''' Same as F_JH_jrb_A, with its own order of ratios and a range from character 7 to the
    ''' 41st-last, which needs at least 48 characters.
    ''' </summary>
    Function F_JH_jrb_B(ByVal str As String)
        Dim I, J As Integer
        Dim hit As Integer = 0
        ' Odd:even ratios of an 11-ball draw (six odd, five even numbers), without the single 0:5.
        Dim b(4) As String
        b(0) = "3:2" : b(1) = "1:4" : b(2) = "2:3" : b(3) = "5:0" : b(4) = "4:1"
        Dim f1, f2 As String
        f1 = "674323828183973154756126257452238611246359477778582918285417539884866731361286356295449719152861589512"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = 7 To f2.Length - 41
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 5
        Return Trim(b(hit))
    End Function

    ''' <summary>
    ''' Returns one of twelve three-digit splits from b, chosen by Mod 12 of a sum taken backward
    ''' from the second-last character to character 5.
    ''' </summary>
    Function F_JH_yushu_A(ByVal str As String)
        Dim I, J As Integer
        Dim hit As Integer = 0
        Dim b(11) As String
        b(0) = "212" : b(1) = "032" : b(2) = "311" : b(3) = "221" : b(4) = "131"
        ' b(5) carries trailing spaces; the Trim at the return cuts it to three characters like
        ' the other entries.
        b(5) = "203  " : b(6) = "122" : b(7) = "230" : b(8) = "023" : b(9) = "302"
        b(10) = "113" : b(11) = "320"
        Dim f, f1, f2 As String
        f1 = "5697535625796735699464279245378797363484575897484656785258974629782698468529386465967297978345764514564587966594"
        f2 = ""
        f = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = f2.Length - 2 To 5 Step -1
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 12
        Return Trim(b(hit))
    End Function

    ''' <summary>
    ''' Same as F_JH_yushu_A, with its own order of the same twelve splits, summed backward from the
    ''' fourth-last character to character 8.
    ''' </summary>
    Function F_JH_yushu_B(ByVal str As String)
        Dim I, J As Integer
        Dim hit As Integer = 0
        ' Counts of remainders 0, 1 and 2 by 3. 11 balls give at most 3, 4 and 4; b keeps the
        ' twelve splits with no count above 3.
        Dim b(11) As String
        b(0) = "122" : b(1) = "221" : b(2) = "113" : b(3) = "212" : b(4) = "032"
        b(5) = "131" : b(6) = "023" : b(7) = "311" : b(8) = "203" : b(9) = "230"
        b(10) = "302" : b(11) = "320"
        Dim f1, f2 As String
        f1 = "518567413163523645127639597539046828148312276852653745639661297376788926383798556119773644622418635125913623"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = f2.Length - 4 To 8 Step -1
            hit = hit + Val(Mid(f2, I, 1))
        Next
        hit = hit Mod 12
        Return Trim(b(hit))
    End Function
    ''' <summary>
    ''' Picks one number from each of the four groups in b and returns them as two pairs, "a/c b/d",
    ''' taken from the sorted list.
    ''' </summary>
    Function F_JH_zuhe_A(ByVal str As String)   '组合
        Dim I, J As Integer
        Dim b(3) As String
        b(0) = "04 03 12"
        b(1) = "15 02 09 13"
        b(2) = "10 06 05 07"
        b(3) = "08 01 11 14"
        Dim c(3) As Integer
        Dim d(3) As String
        Dim f, f1, f2, f3 As String
        f1 = "95349546497123459758248797162544972746812565727863671597592551987489819468494682157978963879356799747949565"
        f2 = ""
        f3 = ""
        f = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' Four sums over different stretches of f2: two with fixed bounds (3 to 31 and 19 to 68)
        ' and two measured from the end.
        For I = 3 To 31
            c(0) = c(0) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 6 To 62 Step -1
            c(1) = c(1) + Val(Mid(f2, I, 1))
        Next
        For I = 19 To 68
            c(2) = c(2) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 1 To 5 Step -1
            c(3) = c(3) + Val(Mid(f2, I, 1))
        Next

        f2 = ""
        ' c(0) becomes 1 to 3 for the three entries of b(0); the others become 1 to 4 for four
        ' entries.
        c(0) = c(0) Mod 3 + 1
        For I = 1 To c.Length - 1
            c(I) = c(I) Mod 4 + 1
        Next
        For I = 0 To c.Length - 1
            ' (c - 1) * 2 + c equals 3c - 2, the start of the c-th "nn" in a space-separated list;
            ' c = 3 starts at 7, so b(1) gives "09".
            d(I) = Mid(b(I), (c(I) - 1) * 2 + c(I), 2)
        Next
        f2 = ""
        For I = 0 To d.Length - 1
            f2 = f2 & d(I) & " "
        Next
        f2 = KFUN.F_sortstr(Trim(f2), 1)
        ' After sorting, f3 pairs the first and third numbers (characters 1-2 and 7-8), and f
        ' pairs the second and fourth (characters 4-5 and 10-11).
        f3 = Mid(f2, 1, 2) & "/" & Mid(f2, 7, 2)
        f = Mid(f2, 4, 2) & "/" & Mid(f2, 10, 2)
        f2 = f3 & " " & f
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Same selection as F_JH_zuhe_A, with two groups of five and six numbers.
    ''' </summary>
    Function F_JH_zuhe_B(ByVal str As String)   '组合
        Dim I, J As Integer
        Dim b(1) As String
        b(0) = "03 09 01 06 11"
        b(1) = "08 02 10 05 07 04"
        Dim c(1) As Integer
        Dim d(1) As String
        Dim f1, f2 As String
        f1 = "6479559917988968829464686853447282869464627516361167633665658961842847894589978766425669417892347124277831063453838569291111418"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = 4 To 36
            c(0) = c(0) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 3 To 21 Step -1
            c(1) = c(1) + Val(Mid(f2, I, 1))
        Next
        ' c(0) ranges 1 to 5 and c(1) 1 to 6, the entry counts of b(0) and b(1).
        c(0) = c(0) Mod 5 + 1
        c(1) = c(1) Mod 6 + 1
        For I = 0 To c.Length - 1
            ' Uses the same 3c - 2 start as F_JH_zuhe_A; c(1) = 6 starts at 16 and gives "04".
            d(I) = Mid(b(I), (c(I) - 1) * 2 + c(I), 2)
        Next
        f2 = KFUN.F_sortstr(d(0) & " " & d(1), 1)
        ' One pair "nn/nn": for the 11-ball games the callers read only characters 1-2 and 4-5.
        f2 = Mid(f2, 1, 2) & "/" & Mid(f2, 4, 2)
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Picks one number from each of five groups of three in b by Mod 3 + 1. The groups hold 01 to
    ''' 15 once each, so the five picks always differ.
    ''' </summary>
    Function F_JH_hot_A(ByVal str As String)   '热号
        Dim I, J As Integer
        Dim b(4) As String
        b(0) = "07 13 02"
        b(1) = "11 04 15"
        b(2) = "01 09 14"
        b(3) = "06 12 03"
        b(4) = "10 05 08"
        Dim c(4) As Integer
        Dim f1, f2 As String
        f1 = "962714615888528518657208421413213487939872113052293798216592745446979745817379942191513553358599747"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' c(0) and c(2) use fixed ranges; c(1), c(3) and c(4) depend on the length of f2.
        For I = 2 To 40
            c(0) = c(0) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 8 To 30 Step -1
            c(1) = c(1) + Val(Mid(f2, I, 1))
        Next
        For I = 11 To 63
            c(2) = c(2) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 2 To 4 Step -1
            c(3) = c(3) + Val(Mid(f2, I, 1))
        Next
        For I = 6 To f2.Length - 27
            c(4) = c(4) + Val(Mid(f2, I, 1))
        Next
        For I = 0 To c.Length - 1
            c(I) = c(I) Mod 3 + 1
        Next
        f2 = ""
        For I = 0 To c.Length - 1
            ' Each pick uses the 3c - 2 start explained in F_JH_zuhe_A; c = 2 on b(3) gives "12".
            f2 = f2 & Mid(b(I), (c(I) - 1) * 2 + c(I), 2) & " "
        Next
        ' One number from each group of b, as "nn nn nn nn nn" in ascending order.
        f2 = KFUN.F_sortstr(Trim(f2), 1)
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Like F_JH_hot_A, with four groups of two and one group of three that together hold 01 to 11
    ''' once each.
    ''' </summary>
    Function F_JH_hot_B(ByVal str As String)   '热号
        Dim I, J As Integer
        Dim b(4) As String
        b(0) = "05 10"
        b(1) = "02 08"
        b(2) = "11 03"
        b(3) = "07 01"
        b(4) = "04 09 06"
        Dim c(4) As Integer
        Dim f1, f2 As String
        f1 = "55422512878675268994237575274288563212573497115142375995332444986373655888244688748677523245167316159504865397879247445"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        For I = 3 To 45
            c(0) = c(0) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 5 To 27 Step -1
            c(1) = c(1) + Val(Mid(f2, I, 1))
        Next
        For I = 14 To 66
            c(2) = c(2) + Val(Mid(f2, I, 1))
        Next
        For I = f2.Length - 1 To 6 Step -1
            c(3) = c(3) + Val(Mid(f2, I, 1))
        Next
        For I = 8 To f2.Length - 31
            c(4) = c(4) + Val(Mid(f2, I, 1))
        Next
        ' b(0) to b(3) hold two numbers each and b(4) three.
        For I = 0 To 3
            c(I) = c(I) Mod 2 + 1
        Next
        ' c(4) ranges 1 to 3 for the three numbers of b(4).
        c(4) = c(4) Mod 3 + 1
        f2 = ""
        For I = 0 To c.Length - 1
            f2 = f2 & Mid(b(I), (c(I) - 1) * 2 + c(I), 2) & " "
        Next
        f2 = KFUN.F_sortstr(Trim(f2), 1)
        Return Trim(f2)
    End Function

    ''' <summary>
    ''' Returns one or two numbers from b, which lists 01 to 11 once each, chosen by two separate
    ''' remainders.
    ''' </summary>
    Function F_gs_weikill(ByVal str As String, ByVal s As Integer)  '位杀
        Dim I, J As Integer
        Dim b(10) As String
        b(0) = "07" : b(1) = "02" : b(2) = "10" : b(3) = "05" : b(4) = "11" : b(5) = "03"
        b(6) = "08" : b(7) = "01" : b(8) = "06" : b(9) = "09" : b(10) = "04"
        Dim c(1) As Integer
        Dim f1, f2 As String
        f1 = "4999939453687265988930734352252566432784213655164727822839971821246225455832856492721542656164238776681831789879781486"
        f2 = ""
        For I = 1 To f1.Length
            For J = 1 To str.Length
                If J > I Then
                    f2 = f2 & Mid(f1, I, 1) & Mid(str, J, 1)
                End If
            Next
        Next
        ' s is the position, 1 to 3, and moves both ranges, so each position gets its own sums.
        For I = 3 * s To f2.Length - 5 * s
            c(0) = c(0) + Val(Mid(f2, I, 1))
        Next
        ' The backward sum starts 2 * s characters from the end and stops at character 10 * s;
        ' with s = 3 and a 182-character f2 it covers characters 176 down to 30.
        For I = f2.Length - 2 * s To 10 * s Step -1
            c(1) = c(1) + Val(Mid(f2, I, 1))
        Next
        ' Mod 11 matches the eleven entries of b, so both indexes stay in range.
        c(0) = c(0) Mod 11
        c(1) = c(1) Mod 11
        ' Two equal picks leave one number, so the result is "nn" or "nn nn".
        f2 = KFUN.F_sortstr(b(c(0)) & " " & b(c(1)), 1)
        Return Trim(f2)
    End Function

End Class
