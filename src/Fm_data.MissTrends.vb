' Builds miss charts in the Dgw_v grid from the draw history in Dgw_d. Both methods walk every
' Dgw_d row in order and keep, per ball number, a counter of draws since that number last
' appeared. They add display rows only for the last K non-empty draws, where K comes from Cmb_d_q.
' A drawn number's counter is first set to the KM marker, and then, in the same pass, reset to 0
' while every other counter grows by 1, so 0 means drawn this period. The grid is then sorted by
' issue number, and summary rows for hit counts and largest misses are appended.
Imports System.Data.OleDb
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Marker put into a miss counter when its number is drawn; the ageing loop sees it, skips the
    ''' increment and resets the counter to 0, so counters never hold it afterwards.
    ''' </summary>
    Dim KM As Integer = -1
    '////////////////////////////////////////////////////////////////////////////////////
    Private Sub S_zs_yl()
        '遗漏

        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim i, j, K, m, n, Cnt, Cntf, qihao, count1, count2 As Integer
        Dim R(), Yl(), Ylmax() As Integer, Kjtemp As String
        ' Balls + 3 columns: issue number, result, miss total, then one per number 1..Balls, so
        ' ball j lives in cell j + 2.
        Dim cm(Balls + 2) As DataGridViewTextBoxColumn

        For i = 0 To cm.Length - 1
            cm(i) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(cm(i))
        Next
        Dgw_v.Columns(0).Width = 65
        Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(2).Width = 65
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dgw_v.Columns(2).HeaderText = "遗漏总值"

        For i = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(i).HeaderText = (i - 2).ToString("#00")
            Dgw_v.Columns(i).DefaultCellStyle.ForeColor = Color.Gray
        Next

        ' Indexed by ball number 1..Balls with index 0 unused: R counts hits inside the displayed
        ' window, Yl holds current misses, and Ylmax holds the largest miss seen when a number was
        ' drawn again.
        ReDim R(Balls)
        ReDim Yl(Balls)
        ReDim Ylmax(Balls)

        count1 = 0
        count2 = 0
        qihao = 0
        m = 0
        ' count2 counts draws with a non-empty result; VB compares a string to Nothing as if to an
        ' empty string.
        For i = 0 To Dgw_d.Rows.Count - 1
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then
                count2 = count2 + 1
            End If
        Next

        ' K is how many recent draws are shown: 50 for no choice or the dash placeholder, every
        ' draw for 全部, otherwise Val of the text, which gives 0 and so no rows for non-numeric
        ' text.
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            K = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            K = count2
        Else
            K = Val(Cmb_d_q.Text)
        End If

        Dim d_temp As Integer
        Dim yllh, yldm As String
        Bar.Value = 0
        Bar.Visible = True
        ' Cntf reaches at most Int(RowCount / 100), so the + 1 keeps Bar.Value within Maximum.
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1

        For i = 0 To Dgw_d.Rows.Count - 1
            qihao = qihao + 1
            yllh = ""
            yldm = ""
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then
                yllh = Dgw_d.Rows(i).Cells(0).Value
                yldm = Dgw_d.Rows(i).Cells(1).Value
                count1 = count1 + 1
                m = 0

                ' When Datacode is positive, the string returned by KFUN.F_sortstr is what gets
                ' parsed and displayed.
                If Datacode > 0 Then
                    yldm = KFUN.F_sortstr(yldm, 1)
                End If

                ' Numbers are read as two-character fields every three characters, so "03 07 11"
                ' gives 3, 7 and 11. m adds the miss each drawn number just ended: if 7 last came
                ' three draws ago, its counter is 2 here and 2 is added.
                For j = 1 To yldm.Length Step 3
                    Cnt = Val(Mid(yldm, j, 2))
                    m = m + Yl(Cnt)
                    ' The maximum is updated only when a number is drawn again, so a run still
                    ' open at the end of the data is not counted, while the first run counts from
                    ' the start of the data.
                    If Yl(Cnt) < Ylmax(Cnt) Then
                    Else
                        Ylmax(Cnt) = Yl(Cnt)
                    End If
                    Yl(Cnt) = KM
                Next
                ' Counters that are not KM were not drawn and grow by 1; KM entries become 0
                ' (Nothing for Integer), which marks this draw's numbers.
                For j = 1 To Balls

                    If Yl(j) <> KM Then

                        Yl(j) = Yl(j) + 1

                    Else
                        Yl(j) = Nothing

                    End If



                Next
                ' Counters run over the whole history, but only the last K draws get a row.
                ' Example: with count2 = 200 and K = 50, draws 151 to 200 are shown; if K exceeds
                ' count2, every draw is shown.
                If count1 > count2 - K Then
                    d_temp = d_temp + 1
                    ' d_temp starts at 0 and counts added rows, so d_temp - 1 is the row just
                    ' added to the emptied grid.
                    Dgw_v.Rows.Add(yllh, yldm, m)
                    For j = 1 To Balls
                        If Yl(j) = Nothing Then

                            R(j) = R(j) + 1
                            Dgw_v.Rows(d_temp - 1).Cells(j + 2).Value = "●"
                            Dgw_v.Rows(d_temp - 1).Cells(j + 2).Style.ForeColor = Color.Red
                        Else
                            ' Misses of 358 or more are shown as a hollow circle instead of the
                            ' number.
                            If Yl(j) < 358 Then
                                Dgw_v.Rows(d_temp - 1).Cells(j + 2).Value = Yl(j)
                            Else
                                Dgw_v.Rows(d_temp - 1).Cells(j + 2).Value = "○"
                            End If
                        End If
                    Next
                End If

            End If
            If qihao Mod 100 = 0 Then
                Cntf += 1
                Bar.Value = Cntf
            End If

        Next
        For i = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next
        ' Sorting before the summary rows are appended keeps those rows at the bottom.
        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Dgw_v.Rows.Add("开奖期", "[点击可模拟]")

        ' This row also carries the 01.. number labels in columns 3 onward, filled by the next
        ' loop.
        Dgw_v.Rows.Add("统计期数", d_temp)

        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(2).Style.Alignment = DataGridViewContentAlignment.BottomRight

        For i = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = (i - 2).ToString("#00")
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.Gainsboro
        Next
        Dgw_v.Rows.Add("", "", "次数→")
        For i = 3 To Dgw_v.ColumnCount - 1
            ' R(j) is how many displayed draws included ball j.
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = R(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.PaleGreen
        Next
        Dgw_v.Rows.Add("", "历史最大遗漏")
        For i = 3 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = Ylmax(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.Khaki
        Next

        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.ColumnCount > 0 Then
            ' Making a cell of the last summary row current scrolls the grid to the bottom.
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
        End If
    End Sub
    ''' <summary>
    ''' Positional miss chart for the first two numbers of each result: columns 3–13 track the first
    ''' number and 14–24 the second, each with its own counters, so appearances in one position do
    ''' not reset the other.
    ''' </summary>
    Private Sub S_zs_ylq2()
        '遗漏 期1

        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        Dim i, j, K, m, n, Cnt, Cntf, qihao, count1, count2 As Integer
        Dim Yl(), Yl2(), Ylmax() As Integer, Kjtemp As String
        ' 25 fixed columns, 11 per position; cells j + 2 and j + 13 stay inside them only while
        ' Balls is at most 11.
        Dim cm(24) As DataGridViewTextBoxColumn

        For i = 0 To cm.Length - 1
            cm(i) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(cm(i))
        Next
        Dgw_v.Columns(0).Width = 65
        Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(2).Width = 65
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(2).DividerWidth = 1
        Dgw_v.Columns(13).DividerWidth = 2
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
        Dgw_v.Columns(2).DefaultCellStyle.BackColor = Color.LightBlue
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dgw_v.Columns(2).HeaderText = "位遗总值"
        ' Column i labels number i - 2 for position one, and column i + 11 labels the same number
        ' for position two.
        For i = 3 To 13
            Dgw_v.Columns(i).HeaderText = (i - 2).ToString("#00")
            Dgw_v.Columns(i + 11).HeaderText = (i - 2).ToString("#00")
            Dgw_v.Columns(i + 11).DefaultCellStyle.BackColor = Color.LightBlue
            Dgw_v.Columns(i).DefaultCellStyle.ForeColor = Color.Gray

        Next
        ' Yl, Ylmax and Ylq2 belong to position one; Yl2, Ylmax2 and Yl2q2 belong to position two;
        ' all are indexed by ball number.
        ReDim Yl(Balls)
        ReDim Yl2(Balls)
        ReDim Ylmax(Balls)
        Dim Ylmax2(Balls) As Integer
        count1 = 0
        count2 = 0
        qihao = 0
        m = 0
        For i = 0 To Dgw_d.Rows.Count - 1
            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then
                count2 = count2 + 1
            End If
        Next
        If Cmb_d_q.Text = Nothing Or Cmb_d_q.Text = "-----" Then
            K = 50
        ElseIf Cmb_d_q.Text = "全部" Then
            K = count2
        Else
            K = Val(Cmb_d_q.Text)
        End If

        Dim Ylq2(Balls) As Integer
        Dim Yl2q2(Balls) As Integer
        Bar.Value = 0
        Bar.Visible = True
        Bar.Maximum = Int(Dgw_d.RowCount / 100) + 1
        For i = 0 To Dgw_d.Rows.Count - 1
            qihao = qihao + 1
            Dim yllh, yldm As String
            yllh = ""
            yldm = ""


            If Dgw_d.Rows(i).Cells(1).Value.ToString <> Nothing Then
                m = 0
                yllh = Dgw_d.Rows(i).Cells(0).Value
                yldm = Dgw_d.Rows(i).Cells(1).Value
                count1 = count1 + 1
                ' The result is parsed as stored, without the F_sortstr step, so characters 1–2
                ' give the first number and 4–5 the second. m sums the miss each one ended in its
                ' own position.
                m = m + Yl(Val(Mid(yldm, 1, 2)))


                m = m + Yl2(Val(Mid(yldm, 4, 2)))
                If Yl(Val(Mid(yldm, 1, 2))) < Ylmax(Val(Mid(yldm, 1, 2))) Then
                Else
                    Ylmax(Val(Mid(yldm, 1, 2))) = Yl(Val(Mid(yldm, 1, 2)))
                End If
                If Yl2(Val(Mid(yldm, 4, 2))) < Ylmax2(Val(Mid(yldm, 4, 2))) Then
                Else
                    Ylmax2(Val(Mid(yldm, 4, 2))) = Yl2(Val(Mid(yldm, 4, 2)))
                End If


                Yl(Val(Mid(yldm, 1, 2))) = KM
                Yl2(Val(Mid(yldm, 4, 2))) = KM
                ' Both counter sets age together: undrawn values grow by 1 and KM entries drop to
                ' 0.
                For j = 1 To Balls
                    If Yl(j) <> KM Then

                        Yl(j) = Yl(j) + 1

                    Else
                        Yl(j) = Nothing

                    End If


                    If Yl2(j) <> KM Then

                        Yl2(j) = Yl2(j) + 1

                    Else
                        Yl2(j) = Nothing

                    End If


                Next
                ' Same last-K window as the all-number chart; n counts added rows and gives the
                ' row index n - 1.
                If count1 > count2 - K Then
                    n = n + 1
                    Dgw_v.Rows.Add(yllh, yldm, m)
                    For j = 1 To Balls
                        If Yl(j) = Nothing Then
                            Ylq2(j) = Ylq2(j) + 1
                            Dgw_v.Rows(n - 1).Cells(j + 2).Value = "●"
                            Dgw_v.Rows(n - 1).Cells(j + 2).Style.ForeColor = Color.Red
                        Else
                            If Yl(j) < 358 Then
                                Dgw_v.Rows(n - 1).Cells(j + 2).Value = Yl(j)
                            Else
                                Dgw_v.Rows(n - 1).Cells(j + 2).Value = "○"
                            End If
                        End If
                        ' Position-two hits are marked in blue, apart from position one's red.
                        If Yl2(j) = Nothing Then
                            Yl2q2(j) = Yl2q2(j) + 1
                            Dgw_v.Rows(n - 1).Cells(j + 13).Value = "●"
                            Dgw_v.Rows(n - 1).Cells(j + 13).Style.ForeColor = Color.Blue
                        Else
                            If Yl2(j) < 358 Then
                                Dgw_v.Rows(n - 1).Cells(j + 13).Value = Yl2(j)
                            Else
                                Dgw_v.Rows(n - 1).Cells(j + 13).Value = "○"
                            End If
                        End If
                    Next
                End If
            End If
            If qihao Mod 100 = 0 Then
                Cntf += 1
                Bar.Value = Cntf
            End If

        Next
        For i = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Dgw_v.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next

        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Dgw_v.Rows.Add("开奖期", "[点击可模拟]")
        Dgw_v.Rows.Add("统计期数", n)
        Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(2).Style.Alignment = DataGridViewContentAlignment.BottomRight
        For i = 3 To 13

            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = (i - 2).ToString("#00")
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Value = (i - 2).ToString("#00")
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.Gainsboro
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Style.ForeColor = Color.Red
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Style.BackColor = Color.Gainsboro
        Next
        Dgw_v.Rows.Add("", "", "次数→")
        For i = 3 To 13
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = Ylq2(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Value = Yl2q2(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.PaleGreen
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Style.ForeColor = Color.Red
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Style.BackColor = Color.PaleGreen
        Next
        ' Largest misses above 358 are shown as 0 in the summary row.
        For i = 0 To Ylmax.Length - 1
            If Ylmax(i) > 358 Then
                Ylmax(i) = 0
            End If
        Next
        For i = 0 To Ylmax2.Length - 1
            If Ylmax2(i) > 358 Then
                Ylmax2(i) = 0
            End If
        Next
        Dgw_v.Rows.Add("", "历史最大遗漏")
        For i = 3 To 13
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Value = Ylmax(i - 2)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i + 11).Value = Ylmax2(i - 2)
        Next

        ' Khaki styling covers every column from 3 to the last, both positions at once.
        For i = 3 To Dgw_v.ColumnCount - 1

            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(i).Style.BackColor = Color.Khaki

        Next

        Bar.Value = 0
        Bar.Visible = False
        If Dgw_v.ColumnCount > 0 Then
            Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)

        End If
    End Sub
    '//////////////////////////////////////////////////////////////////////////////////



End Class
