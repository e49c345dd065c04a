' Builds a gap table in Dgw_v from the draw results listed in Dgw_d. Each non-empty result row is
' split into five two-digit numbers and reduced to four counts: units digits below 5, units digits
' for which KFUN.F_zh_int returns 0, adjacent pairs that differ by one, and positions that match
' the previous row. For every count value, a counter tracks how many rows have passed since that
' value last appeared, and the longest such run ended by a hit is kept as a record. Only the last
' ZNUM non-empty rows are written out, followed by footer rows for hit totals and record gaps.
Partial Public Class Fm_data
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads Dgw_d from top to bottom and treats row order as draw order, so each row's gaps depend
    ''' on every row above it, even rows that are not displayed.
    ''' </summary>
    Private Sub S_zs_numsB()

        Dim I, IC As Integer
        Dim SLNUM, DB As Integer
        Dim ZNUM, ZNUM2 As Integer
        Dim TCT1, TCT2 As Integer
        Dim MM, MM1, MM2 As Integer
        Dim HCC, HCC2 As String
        Dim SCC, sky, sky2 As String
        Dim LHstr, LHstr1, LHstr2, SB1 As String
        Dim K, ZLI, ZLI2, K2, ZLI3 As Integer
        Dim PX, PX2 As Integer
        Dim SLNUM2 As Integer
        Dim SX() As Integer
        Dim KI1, KI2, KI3, KI4, KI5 As Integer
        Dim KC1, KC2, KC3, KC4, KC5 As Integer
        Dim KJ1, KJ2, KJ3, KJ4, KJ5 As Integer
        Dim KK1, KK2, KK3, KK4, KK5 As Integer
        Dim ZI1, ZI2, ZI3, ZI4, ZI5 As Integer
        Dim ZC1, ZC2, ZC3, ZC4, ZC5 As Integer
        Dim ZJ1, ZJ2, ZJ3, ZJ4, ZJ5 As Integer
        Dim ZK1, ZK2, ZK3, ZK4, ZK5 As Integer
        Dim Bf As Integer
        Dim sskc1(), sscc1() As Integer

        SLNUM = 0 : TCT1 = 0 : TCT2 = 0
        SLNUM2 = 0 : Bf = 0
        ZNUM = 0
        MM = 0 : SCC = "" : ZNUM2 = 0
        ' LHstr1 starts as a fixed five-number string so the first row has something to compare
        ' against in the match count.
        LHstr = "" : K = 0 : HCC = "" : LHstr1 = "01 02 03 04 05" : LHstr2 = "" : KI1 = 0 : KI2 = 0 : KI3 = 0 : KI4 = 0 : KI5 = 0 : SB1 = "01 02 03 04 05"
        ' Index 0 to 5 is the count value. KI, KC, KJ and KK hold running gaps, ZKID, ZCCD, ZJLD
        ' and ZKMD hold the largest gap seen, and ZI, ZC, ZJ and ZK count hits inside the shown
        ' window.
        Dim KC(5), KI(5), KJ(5), KK(5), ZI(5), ZC(5), ZJ(5), ZK(5), ZKID(5), ZCCD(5), ZJLD(5), ZKMD(5) As Integer


        ' Clearing the grid matters because new rows are later addressed as TCT1 - 1, which
        ' assumes the grid holds only rows added by this call.
        Dgw_v.RowCount = 0
        Dgw_v.ColumnCount = 0
        ' There are 25 columns: 0 is the period, 1 is the result, 2-7, 8-13 and 19-24 are count
        ' values 0 to 5, and 14-18 are values 0 to 4.
        Dim Dgwv_Cols(24) As DataGridViewTextBoxColumn
        For I = 0 To Dgwv_Cols.Length - 1
            Dgwv_Cols(I) = New DataGridViewTextBoxColumn
            Dgw_v.Columns.Add(Dgwv_Cols(I))
        Next
        Dgw_v.Columns(0).Width = 65
        Dgw_v.Columns(1).Width = 110
        Dgw_v.Columns(1).DefaultCellStyle.ForeColor = Color.Red
        Dgw_v.Columns(0).DividerWidth = 1
        Dgw_v.Columns(1).DividerWidth = 1
        Dgw_v.Columns(0).DefaultCellStyle.BackColor = Color.PaleTurquoise
        Dgw_v.Columns(1).DefaultCellStyle.BackColor = Color.Bisque
        Dgw_v.Columns(0).HeaderText = "期号"
        Dgw_v.Columns(1).HeaderText = "开奖结果"
        Dgw_v.Columns(7).DividerWidth = 1
        Dgw_v.Columns(13).DividerWidth = 1
        Dgw_v.Columns(18).DividerWidth = 1
        For I = 2 To 7
            Dgw_v.Columns(I).HeaderText = (I - 2).ToString
            Dgw_v.Columns(I + 6).HeaderText = (I - 2).ToString
            Dgw_v.Columns(I + 17).HeaderText = (I - 2).ToString
        Next
        For I = 14 To 18
            Dgw_v.Columns(I).HeaderText = (I - 14).ToString
        Next
        Dgw_v.Columns(2).HeaderText = "小尾" & vbCrLf & Dgw_v.Columns(2).HeaderText
        Dgw_v.Columns(8).HeaderText = "合尾" & vbCrLf & Dgw_v.Columns(8).HeaderText
        Dgw_v.Columns(14).HeaderText = "连号" & vbCrLf & Dgw_v.Columns(14).HeaderText
        Dgw_v.Columns(19).HeaderText = "匹配" & vbCrLf & Dgw_v.Columns(19).HeaderText
        For I = 2 To Dgw_v.Columns.Count - 1
            Dgw_v.Columns(I).DefaultCellStyle.ForeColor = Color.Gray
        Next
        For I = 8 To 13
            Dgw_v.Columns(I).DefaultCellStyle.BackColor = Color.LightBlue
            Dgw_v.Columns(I + 11).DefaultCellStyle.BackColor = Color.LightBlue
        Next
        For I = 0 To Dgw_v.ColumnCount - 1
            Dgw_v.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Dgw_v.Sort(Dgw_v.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        '--------------------------------------------------------------
        For I = 0 To Me.Dgw_d.RowCount - 1
            ' In VB, comparing a string with Nothing through <> treats Nothing as empty, so this
            ' counts rows whose result text is non-empty.
            If Me.Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then SLNUM = SLNUM + 1
        Next


        ' ZNUM is how many of the latest rows to show. It is 50 by default, every row for 全部, and
        ' otherwise the typed number; Val gives 0 for non-numeric text, so nothing is shown.
        If Me.Cmb_d_q.Text = Nothing Or Me.Cmb_d_q.Text = "-----" Then
            ZNUM = 50
        ElseIf Me.Cmb_d_q.Text = "全部" Then
            ZNUM = SLNUM
        Else
            ZNUM = Val(Me.Cmb_d_q.Text)
        End If
        Me.Bar.Value = 0
        Me.Bar.Visible = True
        ' The bar advances once every 100 rows. For example, 250 rows give Maximum 3, and Value
        ' reaches 2.
        Me.Bar.Maximum = Int(Me.Dgw_d.RowCount / 100) + 1

        For I = 0 To Me.Dgw_d.RowCount - 1
            IC = IC + 1
            HCC = ""
            SCC = ""
            MM = 0
            ' If the row above is empty, LHstr1 keeps the last non-empty result seen before it.
            If I > 0 Then
                If Me.Dgw_d.Rows(I - 1).Cells(1).Value.ToString <> Nothing Then
                    LHstr1 = Me.Dgw_d.Rows(I - 1).Cells(1).Value
                End If
            End If
            If Datacode > 0 Then
                LHstr1 = KFUN.F_sortstr(LHstr1, 1)
            End If
            Dim sjh(4) As Integer
            SLNUM2 = LHstr1.Length
            ' Numbers sit at 1-based offsets 1, 4, 7, 10 and 13, and (ZLI + 2) / 3 - 1 maps them
            ' to indexes 0 to 4. For example, ZLI = 7 gives 9 / 3 - 1 = 2.
            For ZLI = 1 To SLNUM2 Step 3
                sjh((ZLI + 2) / 3 - 1) = Val(Mid(LHstr1, ZLI, 2))
            Next
            If Me.Dgw_d.Rows(I).Cells(1).Value.ToString <> Nothing Then
                TCT2 = TCT2 + 1
                HCC = Me.Dgw_d.Rows(I).Cells(0).Value
                SCC = Me.Dgw_d.Rows(I).Cells(1).Value
                If Datacode > 0 Then SCC = KFUN.F_sortstr(SCC, 1)
                Dim sjr(4) As Integer
                SLNUM2 = SCC.Length
                For ZLI = 1 To SLNUM2 Step 3
                    sjr((ZLI + 2) / 3 - 1) = Val(Mid(SCC, ZLI, 2))
                Next
                Dim Tjl(3) As Integer
                ZLI2 = SCC.Length
                ' Starting at 2 with step 3 reads the second character of each number, which is
                ' its units digit. For example, 17 contributes 7, which is not below 5.
                For ZLI = 2 To ZLI2 Step 3
                    ZLI3 = Val(Mid(SCC, ZLI, 1))
                    If ZLI3 < 5 Then Tjl(0) = Tjl(0) + 1
                    If KFUN.F_zh_int(ZLI3) = 0 Then Tjl(1) = Tjl(1) + 1
                Next

                ' Neighbours are compared in string order, so the count runs from 0 to 4. For 03
                ' 04 05 09 10 it is 3.
                For ZLI = 0 To 3
                    If sjr(ZLI + 1) - sjr(ZLI) = 1 Then
                        Tjl(2) = Tjl(2) + 1
                    End If
                Next
                ' Counts position-by-position matches against the previous row, giving 0 to 5.
                For ZLI = 0 To sjr.Length - 1
                    If sjr(ZLI) = sjh(ZLI) Then Tjl(3) = Tjl(3) + 1

                Next

                ' Before the reset, the running gap of each value just hit is checked against its
                ' record. Not (a < b) also replaces the record on ties, so the record holds the
                ' longest run of misses that ended in a hit.
                If Not (KI(Tjl(0)) < ZKID(Tjl(0))) Then ZKID(Tjl(0)) = KI(Tjl(0))
                If Not (KC(Tjl(1)) < ZCCD(Tjl(1))) Then ZCCD(Tjl(1)) = KC(Tjl(1))
                If Not (KJ(Tjl(2)) < ZJLD(Tjl(2))) Then ZJLD(Tjl(2)) = KJ(Tjl(2))
                If Not (KK(Tjl(3)) < ZKMD(Tjl(3))) Then ZKMD(Tjl(3)) = KK(Tjl(3))

                ' The hit bucket is marked with KM, and the loop below turns marked entries into 0
                ' and adds one to the others. For example, a value hit, then missed for three
                ' rows, has KI at 3 when the record check runs on its next hit.
                KI(Tjl(0)) = KM
                KC(Tjl(1)) = KM
                KJ(Tjl(2)) = KM
                KK(Tjl(3)) = KM

                For ZLI = 0 To 5
                    If Not (KI(ZLI) = KM) Then KI(ZLI) = KI(ZLI) + 1 Else KI(ZLI) = 0
                    If Not (KC(ZLI) = KM) Then KC(ZLI) = KC(ZLI) + 1 Else KC(ZLI) = 0
                    If Not (KJ(ZLI) = KM) Then KJ(ZLI) = KJ(ZLI) + 1 Else KJ(ZLI) = 0
                    If Not (KK(ZLI) = KM) Then KK(ZLI) = KK(ZLI) + 1 Else KK(ZLI) = 0
                Next

                ' TCT2 is the 1-based position among non-empty rows. With SLNUM 200 and ZNUM 50,
                ' rows 151 to 200 are shown, and if ZNUM exceeds SLNUM every row is shown. Earlier
                ' rows still feed the counters.
                If TCT2 > SLNUM - ZNUM Then
                    TCT1 = TCT1 + 1
                    Dgw_v.Rows.Add(HCC, SCC)

                    ' A zero counter means the value occurred in this row, so its hit total grows
                    ' and a filled mark replaces the number. Counters above 358 print as an open
                    ' mark instead.
                    For ZLI = 0 To 5
                        If (KI(ZLI) = 0) Then
                            ZI(ZLI) = ZI(ZLI) + 1
                            Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 2).Value = "●"
                            Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 2).Style.ForeColor = Color.SeaGreen
                        Else
                            If (KI(ZLI) > 358) Then
                                Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 2).Value = "○"
                            Else
                                Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 2).Value = KI(ZLI)
                            End If
                        End If
                        If (KC(ZLI) = 0) Then
                            ZC(ZLI) = ZC(ZLI) + 1
                            Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 8).Value = "●"
                            Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 8).Style.ForeColor = Color.Blue
                        Else
                            If (KC(ZLI) > 358) Then
                                Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 8).Value = "○"
                            Else
                                Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 8).Value = KC(ZLI)
                            End If
                        End If
                        If (KK(ZLI) = 0) Then
                            ZK(ZLI) = ZK(ZLI) + 1
                            Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 19).Value = "●"
                            Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 19).Style.ForeColor = Color.Blue
                        Else
                            If (KK(ZLI) > 358) Then
                                Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 19).Value = "○"
                            Else
                                Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 19).Value = KK(ZLI)
                            End If
                        End If
                    Next
                    ' The adjacent-pair block has only values 0 to 4, matching its columns 14 to
                    ' 18.
                    For ZLI = 0 To 4
                        If (KJ(ZLI) = 0) Then
                            ZJ(ZLI) = ZJ(ZLI) + 1
                            Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 14).Value = "●"
                            Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 14).Style.ForeColor = Color.Red
                        Else
                            If (KJ(ZLI) > 358) Then
                                Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 14).Value = "○"
                            Else
                                Dgw_v.Rows(TCT1 - 1).Cells(ZLI + 14).Value = KJ(ZLI)
                            End If
                        End If

                    Next
                End If
            End If
            ' IC counts every row, empty or not, in line with the Maximum set above.
            If IC Mod 100 = 0 Then
                Bf = Bf + 1
                Me.Bar.Value = Bf
            End If
        Next

        ' Records above 358 are shown as 0, matching the open mark used for large counters.
        For I = 0 To 5
            If ZKID(I) > 358 Then ZKID(I) = 0
            If ZCCD(I) > 358 Then ZCCD(I) = 0
            If ZJLD(I) > 358 Then ZJLD(I) = 0
            If ZKMD(I) > 358 Then ZKMD(I) = 0
        Next I
        Me.Bar.Value = 0
        Me.Bar.Visible = False
        ' The footer has a caption row, a row holding TCT1 and the value labels, then hit totals
        ' and record gaps, each styled from column 2 onward.
        Dgw_v.Rows.Add("开奖期", "可模拟")
        Dgw_v.Rows.Add("统计期数", TCT1)
        For I = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.Gainsboro
        Next
        ' In the label row, the 8-13 and 19-24 blocks are set to red over the black that was just
        ' applied.
        For I = 8 To 13
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Red
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 11).Style.ForeColor = Color.Red
        Next
        For I = 0 To 5
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 2).Value = I.ToString
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 8).Value = I.ToString
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 19).Value = I.ToString
        Next
        For I = 0 To 4
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 14).Value = I.ToString
        Next
        Dgw_v.Rows.Add("", "次数→")
        For I = 0 To 5
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 2).Value = ZI(I)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 8).Value = ZC(I)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 19).Value = ZK(I)
        Next
        For I = 0 To 4
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 14).Value = ZJ(I)
        Next
        For I = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.PaleGreen
        Next
        Dgw_v.Rows.Add("", "历史最大遗漏")
        For I = 0 To 5
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 2).Value = ZKID(I)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 8).Value = ZCCD(I)
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 19).Value = ZKMD(I)
        Next
        For I = 0 To 4
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I + 14).Value = ZJLD(I)
        Next
        For I = 2 To Dgw_v.ColumnCount - 1
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.ForeColor = Color.Black
            Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(I).Style.BackColor = Color.Khaki
        Next
        ' Ends with the first cell of the last footer row as the current cell.
        If Dgw_v.RowCount > 0 Then Dgw_v.CurrentCell = Dgw_v.Rows(Dgw_v.RowCount - 1).Cells(0)
    End Sub
End Class
