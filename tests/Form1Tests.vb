''' <summary>
''' Tests drive the main window through its default instance, NsisTS.My.MyProject.Forms.Form1, and
''' the xts module's creer_xts and lire_xts. Setting that instance to Nothing makes the next access
''' build a fresh form. This lets each test start clean, or check that values really came back from
''' the file. The tests cover the window's initial contents, a full save and open round trip,
''' fallbacks for rejected values, and a file holding only a header line.
''' </summary>
Public Class Form1Tests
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

    <Fact>
    Public Sub Un_projet_enregistre_puis_ouvert_rend_chaque_valeur_et_chaque_ligne()
        Dim fichier = Path.GetTempFileName()
        ' A fresh form ensures no values from the first test leak into what gets saved.
        NsisTS.My.MyProject.Forms.Form1 = Nothing
        Dim f = NsisTS.My.MyProject.Forms.Form1
        f.txt_name.Text = "Mon programme"
        f.txt_branding_text.Text = "Moi"
        f.txt_licence.Text = "licence.txt"
        f.txt_outfile.Text = "setup.exe"
        f.txt_icone.Text = "icone.ico"
        f.txt_header_image.Text = "entete.bmp"
        f.cbx_compression.Text = "LZMA"
        f.cbx_style_prog.Text = "U-Moderne"
        f.chk_desinstalle.Checked = True
        f.chk_post.Checked = True
        f.txt_post.Text = "setup.exe /D=C:\TS"
        f.txt_installme = "installme.exe"
        f.le_trainset = "train"
        f.la_liste.Items.Add("C:\projet").SubItems.Add("Dossier racine de TS")
        f.la_liste.Items.Add("C:\projet\lisezmoi.txt").SubItems.Add("Documents")
        xts.creer_xts(fichier)

        ' The form is discarded again before reading, so each asserted value can only come from
        ' the file, not from the form that wrote it.
        NsisTS.My.MyProject.Forms.Form1 = Nothing
        xts.lire_xts(fichier)
        f = NsisTS.My.MyProject.Forms.Form1
        ' installme is never set in this test, yet it is expected True after reading, alongside
        ' the saved installme path.
        Assert.Equal(New Object() {"Mon programme", "Moi", "licence.txt", "setup.exe", "icone.ico", "entete.bmp", "LZMA", "U-Moderne", True, True, "setup.exe /D=C:\TS", True, "installme.exe", "train"},
                     New Object() {f.txt_name.Text, f.txt_branding_text.Text, f.txt_licence.Text, f.txt_outfile.Text, f.txt_icone.Text, f.txt_header_image.Text, f.cbx_compression.Text, f.cbx_style_prog.Text, f.chk_desinstalle.Checked, f.chk_post.Checked, f.txt_post.Text, f.installme, f.txt_installme, f.le_trainset})
        Assert.Equal(New String() {"C:\projet|Dossier racine de TS", "C:\projet\lisezmoi.txt|Documents"},
                     f.la_liste.Items.Cast(Of ListViewItem).Select(Function(l) l.Text & "|" & l.SubItems(1).Text).ToArray())
        File.Delete(fichier)
    End Sub

    <Fact>
    Public Sub Les_valeurs_refusees_prennent_leur_repli_et_la_ligne_hors_section_est_ignoree()
        Dim fichier = Path.GetTempFileName()
        ' The first line comes before any [xts] header and must not reach la_liste. The values
        ' rar, Classique and oui are expected to be replaced by BZip2, Moderne and False.
        File.WriteAllLines(fichier, {"Documents=C:\perdu.txt", "[xts]", "compression=rar", "presentation=Classique", "desinstalle=oui", "post=", "installme="})
        NsisTS.My.MyProject.Forms.Form1 = Nothing
        Dim f = NsisTS.My.MyProject.Forms.Form1
        ' These stale values are set first, so the test proves that the empty post= and installme=
        ' entries clear them rather than leaving them untouched.
        f.chk_desinstalle.Checked = True
        f.chk_post.Checked = True
        f.txt_post.Text = "ancien.exe"
        f.installme = True
        f.txt_installme = "ancien.exe"
        xts.lire_xts(fichier)
        Assert.Equal(New Object() {"BZip2", "Moderne", False, False, "", False, Nothing, 0},
                     New Object() {f.cbx_compression.Text, f.cbx_style_prog.Text, f.chk_desinstalle.Checked, f.chk_post.Checked, f.txt_post.Text, f.installme, f.txt_installme, f.la_liste.Items.Count})
        File.Delete(fichier)
    End Sub

    <Fact>
    Public Sub Un_fichier_d_une_seule_ligne_s_ouvre()
        Dim fichier = Path.GetTempFileName()
        ' The test passes only if opening this file raises no exception.
        File.WriteAllText(fichier, "[xts]")
        xts.lire_xts(fichier)
        File.Delete(fichier)
    End Sub
End Class
