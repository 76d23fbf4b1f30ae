Imports System.Drawing
Imports System.Windows.Forms

Public Class frmProg

    Public Sub New()
        ' Inizializzazione codice
        InitializeComponent()
        ' Aggiunto dopo la chiamata a InitializeComponent().
        ' FrmMainPan must already exist when this form is created, because the constructor sets it
        ' as the MDI parent and takes its size from it.
        Me.MdiParent = FrmMainPan
        ' adatta dimensione form
        Me.Size = FrmMainPan.MisuraInt()
        ' colora la form secondo impostazioni
        ModUrsa.ColFormUrsa(Me)

    End Sub

    Private Sub txtDescr_TextChanged(sender As Object, e As EventArgs) Handles txtDescr.TextChanged

        ' Only the name is stored trimmed; the other fields keep spaces exactly as typed.
        prog.descr = txtDescr.Text.Trim
    End Sub

    Private Sub txtCommitt_TextChanged(sender As Object, e As EventArgs) Handles txtCommitt.TextChanged

        prog.anagr.committente = txtCommitt.Text
    End Sub

    Private Sub txtIndir_TextChanged(sender As Object, e As EventArgs) Handles txtIndir.TextChanged

        prog.anagr.indirizzo = txtIndir.Text
    End Sub

    Private Sub txtTel_TextChanged(sender As Object, e As EventArgs) Handles txtTel.TextChanged

        prog.anagr.telefono = txtTel.Text
    End Sub

    Private Sub txtEmail_TextChanged(sender As Object, e As EventArgs) Handles txtEmail.TextChanged

        prog.anagr.email = txtEmail.Text
    End Sub

    Private Sub txtEsecut_TextChanged(sender As Object, e As EventArgs) Handles txtEsecut.TextChanged

        prog.anagr.esecutore = txtEsecut.Text
    End Sub

    Private Sub txtComm_TextChanged(sender As Object, e As EventArgs) Handles txtComm.TextChanged

        prog.anagr.commento = txtComm.Text
    End Sub

    Private Sub carica()
        ' carica dati del progetto
        With prog
            ' nome
            txtDescr.Text = .descr
            ' anagrafica
            With .anagr
                txtCommitt.Text = .committente
                txtIndir.Text = .indirizzo
                txtTel.Text = .telefono
                txtEmail.Text = .email
                txtEsecut.Text = .esecutore
                txtComm.Text = .commento
            End With
        End With
    End Sub
    ''' <summary>
    ''' Runs on every activation, so the fields show the shared project as it is now. Setting each
    ''' Text fires its TextChanged handler, which writes the same value straight back.
    ''' </summary>
    Private Sub frmProg_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' carica dati del progetto
        carica()
    End Sub

    Private Sub frmProg_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
