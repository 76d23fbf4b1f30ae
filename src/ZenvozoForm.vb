''' <summary>
''' Utilità per le form: colori, righe dei mesi e convalida delle celle.
''' </summary>
Public NotInheritable Class ZenvozoForm

    ''' <summary>
    ''' Applica alla form l'icona e lo schema dei colori: sfondo e testi della form, intestazioni e
    ''' righe alterne delle griglie.
    ''' </summary>
    Public Shared Sub ColForm(ByRef frm As Form, ByVal logo As Icon, ByVal col As ClsSistCol)
        frm.Icon = logo
        frm.BackColor = col.ColSfondo
        frm.ForeColor = col.ColTesti
        ColControlli(frm.Controls, col)
    End Sub

    Private Shared Sub ColControlli(ByVal controlli As Control.ControlCollection, ByVal col As ClsSistCol)
        For Each c As Control In controlli
            If TypeOf c Is DataGridView Then
                Dim grd As DataGridView = CType(c, DataGridView)
                grd.EnableHeadersVisualStyles = False
                grd.ColumnHeadersDefaultCellStyle.BackColor = col.ColDett
                grd.ColumnHeadersDefaultCellStyle.ForeColor = col.ColTestiDett
                grd.AlternatingRowsDefaultCellStyle.BackColor = col.ColSfondoDett
                grd.AlternatingRowsDefaultCellStyle.ForeColor = col.ColTestiSfondoDett
            End If
            ColControlli(c.Controls, col)
        Next
    End Sub

    ''' <summary>
    ''' Aggiunge alla griglia 12 righe con il nome del mese come intestazione; la prima riga è il
    ''' mese meseIniz + 1 (0 = gennaio).
    ''' </summary>
    Public Shared Sub MesiGrd(ByVal grd As DataGridView, ByVal meseIniz As Integer)
        For i As Integer = 0 To 11
            Dim r As Integer = grd.Rows.Add()
            grd.Rows(r).HeaderCell.Value = ZenvozoUtil.Mese((meseIniz + i) Mod 12 + 1)
        Next
    End Sub

    ''' <summary>
    ''' Convalida il valore numerico di una cella: la virgola diventa punto, un testo non numerico
    ''' diventa predef e il valore è riportato fra min e max.
    ''' </summary>
    Public Shared Sub ValCella(ByRef valore As Object, ByVal min As Double, ByVal max As Double, ByVal predef As Double)
        Dim testo As String = ZenvozoUtil.VirgPunto(If(valore, "").ToString).Trim
        Dim v As Double
        If Not IsNumeric(testo) Then
            v = predef
        Else
            v = Val(testo)
        End If
        valore = Math.Min(max, Math.Max(min, v))
    End Sub
End Class
