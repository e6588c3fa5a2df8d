Public Class Form1
    'lus et écrits par creer_xts et lire_xts (xts.vb)
    Public installme As Boolean
    Public txt_installme As String
    Public le_trainset As String = "" 'chorde vide

    Private Sub btn_ouvrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ouvrir.Click
        Dim boite As New OpenFileDialog
        boite.Filter = "Projet NsisTS (*.xts)|*.xts"
        If boite.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'lire_xts ajoute à la liste : on la vide d'abord
            la_liste.Items.Clear()
            lire_xts(boite.FileName)
        End If
    End Sub

    Private Sub btn_enregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_enregistrer.Click
        Dim boite As New SaveFileDialog
        boite.Filter = "Projet NsisTS (*.xts)|*.xts"
        If boite.ShowDialog() = Windows.Forms.DialogResult.OK Then
            creer_xts(boite.FileName)
        End If
    End Sub
End Class
