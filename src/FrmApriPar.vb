''' <summary>
''' Elenca le strutture dell'archivio dell'utente (connUte); alla scelta parete è la struttura letta
''' con ClsParetePan.Apri, Nothing se non si sceglie nulla. FrmPareti ne aggiunge una copia al progetto.
''' </summary>
Public Class FrmApriPar
    Public parete As ClsParetePan

    Public Sub New()
        InitializeComponent()
        ColFormUrsa(Me)
        Dim cmd As New OleDb.OleDbCommand("SELECT IDpar, descr FROM pareti ORDER BY descr", connUte)
        Try
            Dim rst As OleDb.OleDbDataReader = cmd.ExecuteReader
            Do While rst.Read
                lstPareti.Items.Add(New ClsCboItem(rst("descr").ToString, CInt(rst("IDpar"))))
            Loop
            rst.Close()
        Catch ex As Exception
            ' Un archivio senza la tabella pareti (nessuna struttura salvata) dà un elenco vuoto.
        End Try
    End Sub

    Private Sub BtnApri_Click(sender As Object, e As EventArgs) Handles btnApri.Click, lstPareti.DoubleClick
        If lstPareti.SelectedItem Is Nothing Then
            MsgBox("Selezionare una struttura")
            Exit Sub
        End If
        parete = New ClsParetePan(prog.clima)
        parete.Apri(connUte, "pareti", "paretiMat", "IDpar", CType(lstPareti.SelectedItem, ClsCboItem).indice, "")
        DialogResult = DialogResult.OK
    End Sub
End Class
