Public Class FenetreTests
    <Fact>
    Public Sub La_fenetre_principale_s_affiche_avec_ses_champs()
        Dim fenetre = NsisTS.My.MyProject.Forms.Form1
        fenetre.Show()
        Assert.True(fenetre.Visible)
        Assert.NotNull(fenetre.btn_ouvrir.Image)
        Assert.Equal(New Object() {"Zlib", "BZip2", "LZMA"}, fenetre.cbx_compression.Items.Cast(Of Object).ToArray())
        Assert.Equal(New Object() {"Moderne", "U-Moderne"}, fenetre.cbx_style_prog.Items.Cast(Of Object).ToArray())
        fenetre.Close()
    End Sub
End Class
