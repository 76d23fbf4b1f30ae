' Writes Glaser-method condensation results into a DataGridView, with one block of three columns
' for each interface that has any accumulation. The grid must already hold at least 12 rows; rows
' 0–11 show months 1–12 of the first year. In drying mode (bAsciug), extra rows are rebuilt after
' row 11 for the end of each later year, plus a final partial year. Values come from each
' interface's 1-based Gc and Ma arrays, scaled by 1000 and colored by sign and size.
Imports System.Drawing
Imports System.Windows.Forms

Module modPan
    Public prog As New ClsProgPan
    Public MaLim As Double = 0.5
    ''' <summary>
    ''' The grid is rebuilt on every call. Only column 0 and the first 12 rows survive from a
    ''' previous call, so the method can be called repeatedly on the same grid.
    ''' </summary>
    Public Sub ScriviCond(ByRef grd As DataGridView, ByRef VAP As ClsGlaser, Optional ByVal bAsciug As Boolean = False)
        Dim i As Integer
        Dim e As ClsInterfaccia
        Dim jm As Integer
        Dim nm As Integer
        Dim k As Integer

        With grd

            'elimina colonne doppie
            For i = .Columns.Count To 2 Step -1
                .Columns.RemoveAt(i - 1)
            Next

            If bAsciug Then  'con separazione doppia
                ' Keeps rows 0–11 and drops any year-end rows left by an earlier call.
                For i = .RowCount - 1 To 12 Step -1
                    .Rows.RemoveAt(i)
                Next
                nm = 0
                ' NrMesi = 0 means ten whole years with no leftover months. Otherwise jm counts
                ' whole years and nm the leftover months. For example, NrMesi = 40 gives jm = 3
                ' and nm = 4. With fewer than 12 months, jm is 0 and nm stays 0, so no rows are
                ' added.
                If VAP.NrMesi = 0 Then
                    jm = 10
                Else
                    jm = VAP.NrMesi \ 12
                    If jm > 0 Then
                        nm = VAP.NrMesi - jm * 12
                    End If
                End If
                ' Years 2 to jm each get one row at index 10 + i, so year 2 lands on row 12. That
                ' row later shows month i × 12, which is the last month of that year.
                For i = 2 To jm
                    .Rows.Add()
                    .Rows(10 + i).HeaderCell.Value = "settembre " & i.ToString
                Next
                If nm > 0 Then
                    ' Maps leftover month nm to a Mese index: month 1 is October, so nm = 1 gives
                    ' 10, nm = 3 gives 12 and nm = 4 gives 1.
                    i = IIf(nm < 4, nm + 9, nm - 3)
                    ' For NrMesi = 40, i becomes 1, and the row header is Mese(1) followed by "
                    ' 4".
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).HeaderCell.Value = ZenvozoUtil.Mese(i) & " " & (jm + 1).ToString
                End If
            End If


            For i = 1 To VAP.interfacce.Count
                e = VAP.interfacce.Item(i - 1)
                ' Interfaces with no accumulation get no columns at all. Column names carry i, so
                ' they stay unique even when interfaces are skipped.
                If e.MaMax > 0 Then
                    ' The first interface is labeled as the external surface and the last as the
                    ' internal one. Those in between are numbered i - 1.
                    If i = 1 Then
                        .Columns.Add("Interfaccia" & i, "Sup.est." & vbCrLf & "Flusso Vap. [g/m²s]")
                    ElseIf i = VAP.interfacce.Count Then
                        .Columns.Add("Interfaccia" & i, "Sup.int." & vbCrLf & "Flusso Vap. [g/m²s]")
                    Else
                        .Columns.Add("Interfaccia" & i, "Interf." & i - 1 & vbCrLf & "Flusso Vap. [g/m²s]")
                    End If
                    .Columns.Add("CondAcc" & i, vbCrLf & "Cond.Acc. [g/m²]")
                    .Columns.Add("Giorni" & i, vbCrLf & "Giorni")

                    ' Row k shows month k + 1, since the Gc and Ma arrays are indexed from 1.
                    For k = 0 To 11
                        'condens giornaliera
                        .Rows(k).Cells("Interfaccia" & i).Value = (1000 * e.Gc(k + 1)).ToString("0.0")
                        ' A positive flux is colored yellow, a negative one cyan, and zero gets
                        ' the background color.
                        If e.Gc(k + 1) <> 0 Then
                            If e.Gc(k + 1) > 0 Then
                                .Rows(k).Cells("Interfaccia" & i).Style.BackColor = Color.Yellow
                            Else
                                .Rows(k).Cells("Interfaccia" & i).Style.BackColor = Color.Cyan
                            End If
                        Else
                            .Rows(k).Cells("Interfaccia" & i).Style.BackColor = applCol.ColSfondo
                        End If

                        'condens mensile
                        .Rows(k).Cells("CondAcc" & i).Value = (1000 * e.Ma(k + 1)).ToString("0.0")
                        ' The 0.5 threshold is tested on the unscaled value. For example, Ma = 0.6
                        ' displays as "600.0" in red, while Ma = 0.3 displays as "300.0" in
                        ' yellow.
                        If e.Ma(k + 1) > 0 Then
                            If e.Ma(k + 1) > 0.5 Then
                                .Rows(k).Cells("CondAcc" & i).Style.BackColor = Color.Red
                            Else
                                .Rows(k).Cells("CondAcc" & i).Style.BackColor = Color.Yellow
                            End If
                        Else
                            .Rows(k).Cells("CondAcc" & i).Style.BackColor = applCol.ColSfondo
                        End If

                        ' t1 is shown in the month where accumulation falls to zero after a
                        ' positive month. When k = 0, this reads Ma(0), so the array must have an
                        ' index-0 element.
                        If e.Ma(k + 1) = 0 And e.Ma(k) > 0 Then
                            .Rows(k).Cells("Giorni" & i).Value = e.t1
                        Else
                            .Rows(k).Cells("Giorni" & i).Value = ""
                        End If
                    Next k

                    If bAsciug Then  'condens mensili 2che anni

                        ' Same coloring rules as the first year, but each row takes month j × 12.
                        ' For example, row 12 uses Gc(24) and Ma(24).
                        For j = 2 To jm
                            .Rows(10 + j).Cells("Interfaccia" & i).Value = (1000 * e.Gc(j * 12)).ToString("0.0")
                            If e.Gc(j * 12) <> 0 Then
                                If e.Gc(j * 12) > 0 Then
                                    .Rows(10 + j).Cells("Interfaccia" & i).Style.BackColor = Color.Yellow
                                Else
                                    .Rows(10 + j).Cells("Interfaccia" & i).Style.BackColor = Color.Cyan
                                End If
                            Else
                                .Rows(10 + j).Cells("Interfaccia" & i).Style.BackColor = applCol.ColSfondo
                            End If

                            .Rows(10 + j).Cells("CondAcc" & i).Value = (1000 * e.Ma(j * 12)).ToString("0.0")
                            If e.Ma(j * 12) > 0 Then
                                If e.Ma(j * 12) > 0.5 Then
                                    .Rows(10 + j).Cells("CondAcc" & i).Style.BackColor = Color.Red
                                Else
                                    .Rows(10 + j).Cells("CondAcc" & i).Style.BackColor = Color.Yellow
                                End If
                            Else
                                .Rows(10 + j).Cells("CondAcc" & i).Style.BackColor = applCol.ColSfondo
                            End If

                            ' The month-before check uses j × 12 - 1, the last-but-one month of
                            ' the same year.
                            If e.Ma(j * 12) = 0 And e.Ma(j * 12 - 1) > 0 Then
                                .Rows(10 + j).Cells("Giorni" & i).Value = e.t1
                            Else
                                .Rows(10 + j).Cells("Giorni" & i).Value = ""
                            End If

                        Next
                        ' The final partial-year row shows the last computed month, NrMesi. This
                        ' branch relies on nm > 0, which only happens when there are 12 or more
                        ' months.
                        If nm > 0 Then
                            .Rows(.RowCount - 1).Cells("Interfaccia" & i).Value = (1000 * e.Gc(VAP.NrMesi)).ToString("0.0")
                            If e.Gc(VAP.NrMesi) <> 0 Then
                                If e.Gc(VAP.NrMesi) > 0 Then
                                    .Rows(.RowCount - 1).Cells("Interfaccia" & i).Style.BackColor = Color.Yellow
                                Else
                                    .Rows(.RowCount - 1).Cells("Interfaccia" & i).Style.BackColor = Color.Cyan
                                End If
                            Else
                                .Rows(.RowCount - 1).Cells("Interfaccia" & i).Style.BackColor = applCol.ColSfondo
                            End If

                            .Rows(.RowCount - 1).Cells("CondAcc" & i).Value = (1000 * e.Ma(VAP.NrMesi)).ToString("0.0")
                            If e.Ma(VAP.NrMesi) > 0 Then
                                If e.Ma(VAP.NrMesi) > 0.5 Then
                                    .Rows(.RowCount - 1).Cells("CondAcc" & i).Style.BackColor = Color.Red
                                Else
                                    .Rows(.RowCount - 1).Cells("CondAcc" & i).Style.BackColor = Color.Yellow
                                End If
                            Else
                                .Rows(.RowCount - 1).Cells("CondAcc" & i).Style.BackColor = applCol.ColSfondo
                            End If

                            If e.Ma(VAP.NrMesi) = 0 And e.Ma(VAP.NrMesi - 1) > 0 Then
                                .Rows(.RowCount - 1).Cells("Giorni" & i).Value = e.t1
                            Else
                                .Rows(.RowCount - 1).Cells("Giorni" & i).Value = ""
                            End If
                        End If
                    Else 'sep continua
                        ' In continuous mode, accumulation still positive at month 12 turns row 11
                        ' red whatever its size, overriding the yellow set above.
                        If e.Ma(12) > 0 Then
                            .Rows(11).Cells("CondAcc" & i).Style.BackColor = Color.Red
                        End If
                    End If

                End If
            Next

            'rende leggibila tab
            For i = 1 To .Columns.Count - 1
                ' Column 0 keeps its own layout. Every added column is right-aligned and set to 60
                ' pixels wide.
                .Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(i).Width = 60
                If i Mod 3 = 0 Then
                    .Columns(i).DefaultCellStyle.Format = "0.0"
                Else
                    .Columns(i).DefaultCellStyle.Format = "0.0"
                End If
            Next
        End With
    End Sub
End Module
