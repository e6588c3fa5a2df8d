' Saves the settings held by Form1 to a sectioned key=value text file and loads them back, using
' the system default encoding for both. creer_xts writes an [xts] section of single settings,
' taken from Form1's controls and fields, then a [liste] section with one line per list row.
' lire_xts reads such a file back into the same controls and appends list rows without clearing
' the existing ones. Compression and presentation values outside the accepted set are replaced by
' defaults both when writing and when reading. nbr_ligne counts the lines first so that lire_xts
' can drive the progress bar as a percentage.
Imports System.IO
Imports System.Text

Module xts
    Public Sub creer_xts(ByVal fichier As String)
        'enregistrement des données obtenues dans xts
        'initialisation des variables
        'fichier = xts
        Dim nouveau_fichier As New StreamWriter(fichier, False, System.Text.Encoding.Default)
        Dim i As Integer
        ' The lowercased copies are only used to validate the choices; the combo box text is
        ' written with its original casing.
        Dim compression As String = Form1.cbx_compression.Text.ToLower
        Dim presentation As String = Form1.cbx_style_prog.Text.ToLower
        Dim executer As Boolean = Form1.chk_post.Checked

        nouveau_fichier.WriteLine("[xts]")
        nouveau_fichier.WriteLine("nom=" & Form1.txt_name.Text)
        nouveau_fichier.WriteLine("pseudo=" & Form1.txt_branding_text.Text)
        nouveau_fichier.WriteLine("licence=" & Form1.txt_licence.Text)
        nouveau_fichier.WriteLine("programme=" & Form1.txt_outfile.Text)
        nouveau_fichier.WriteLine("icone=" & Form1.txt_icone.Text)
        nouveau_fichier.WriteLine("image=" & Form1.txt_header_image.Text)
        'compression
        If compression = "zlib" Or compression = "bzip2" Or compression = "lzma" Then
            nouveau_fichier.WriteLine("compression=" & Form1.cbx_compression.Text)
        Else
            nouveau_fichier.WriteLine("compression=Bzip2")
        End If
        If presentation = "moderne" Or presentation = "u-moderne" Then
            nouveau_fichier.WriteLine("presentation=" & Form1.cbx_style_prog.Text)
        Else
            nouveau_fichier.WriteLine("presentation=Moderne")
        End If
        ' Concatenating a Boolean writes True or False, which lire_xts accepts in any case.
        nouveau_fichier.WriteLine("desinstalle=" & Form1.chk_desinstalle.Checked)
        ' The post text is saved only when the box is ticked and the text is non-empty; otherwise
        ' the empty value is read back as unticked.
        If executer = True And Not Form1.txt_post.Text.Length = 0 Then
            nouveau_fichier.WriteLine("post=" & Form1.txt_post.Text)
        Else
            nouveau_fichier.WriteLine("post=")
        End If
        If Not Form1.txt_installme = Nothing Then
            nouveau_fichier.WriteLine("installme=" & Form1.txt_installme)
        Else
            nouveau_fichier.WriteLine("installme=")
        End If
        ' When this is empty the letrainset line is left out entirely, so loading the file leaves
        ' le_trainset unchanged.
        If Not Form1.le_trainset.Length = 0 Then
            nouveau_fichier.WriteLine("letrainset=" & Form1.le_trainset)
        End If
        'écriture des fichiers
        nouveau_fichier.WriteLine("[liste]")
        ' The second column becomes the key and the first column the value; the "Dossier racine de
        ' TS" row is saved under the key TS so that lire_xts can rebuild its label.
        For i = 0 To Form1.la_liste.Items.Count - 1
            If Form1.la_liste.Items(i).SubItems(1).Text.Equals("Dossier racine de TS") Then
                nouveau_fichier.WriteLine("TS=" & Form1.la_liste.Items(i).SubItems(0).Text)
            Else
                nouveau_fichier.WriteLine(Form1.la_liste.Items(i).SubItems(1).Text & "=" & Form1.la_liste.Items(i).SubItems(0).Text)
            End If
        Next i
        ' Closing flushes the buffered writer; without it the end of the file may never reach the
        ' disk.
        nouveau_fichier.Close()
    End Sub
    Public Sub lire_xts(ByVal fichier As String)
        'partie xts
        Using lire_fichier As New StreamReader(fichier, System.Text.Encoding.Default)
            Dim separateur As Char = "="c
            Dim nbr_ligne_fichier, nbr_ligne_lu, avance As Integer
            Dim tableau() As String
            Dim nom_paragraphe, copie_paragraphe As String
            Dim ligne_lu As String
            Dim l_item As ListViewItem

            nbr_ligne_lu = 0
            nom_paragraphe = "" 'chorde vide
            copie_paragraphe = "" 'chorde vide
            ' A separate pass counts the lines first, so the percentage shown below has a total to
            ' divide by.
            nbr_ligne_fichier = nbr_ligne(fichier)
            While lire_fichier.Peek() <> -1
                ligne_lu = lire_fichier.ReadLine
                ' A line starting with "[" opens a section, and removing the brackets turns
                ' "[liste]" into "liste"; lines before any header match neither section and are
                ' skipped.
                If ligne_lu.IndexOf("[") = 0 Then
                    nom_paragraphe = ligne_lu.Replace("[", "").Replace("]", "")
                    If copie_paragraphe <> nom_paragraphe Then
                        copie_paragraphe = nom_paragraphe
                    End If
                Else
                    ' Splits at the first "=": the key is before it, the whole rest is the value.
                    tableau = ligne_lu.Split(New Char() {separateur}, 2)
                    If copie_paragraphe.Equals("xts") Then
                        ' Keys that are not listed here are ignored.
                        Select Case tableau(0)
                            Case "nom"
                                ' In VB a string compared with Nothing equals the empty string, so
                                ' an empty value leaves the control as it was.
                                If Not tableau(1) = Nothing Then Form1.txt_name.Text = tableau(1)
                            Case "pseudo"
                                If Not tableau(1) = Nothing Then Form1.txt_branding_text.Text = tableau(1)
                            Case "licence"
                                If Not tableau(1) = Nothing Then Form1.txt_licence.Text = tableau(1)
                            Case "programme"
                                If Not tableau(1) = Nothing Then Form1.txt_outfile.Text = tableau(1)
                            Case "icone"
                                If Not tableau(1) = Nothing Then Form1.txt_icone.Text = tableau(1)
                            Case "image"
                                If Not tableau(1) = Nothing Then Form1.txt_header_image.Text = tableau(1)
                            Case "compression"
                                If tableau(1).ToLower.Equals("zlib") Or tableau(1).ToLower.Equals("bzip2") Or tableau(1).ToLower.Equals("lzma") Then
                                    Form1.cbx_compression.Text = tableau(1)
                                Else
                                    Form1.cbx_compression.Text = "BZip2"
                                End If
                            Case "presentation"
                                If tableau(1).ToLower.Equals("moderne") Or tableau(1).ToLower.Equals("u-moderne") Then
                                    Form1.cbx_style_prog.Text = tableau(1)
                                Else
                                    Form1.cbx_style_prog.Text = "Moderne"
                                End If
                            Case "desinstalle"
                                If tableau(1).ToLower.Equals("true") Or tableau(1).ToLower.Equals("false") Then
                                    ' The text "True" or "false" is converted to a Boolean
                                    ' implicitly; any other text unticks the box.
                                    Form1.chk_desinstalle.Checked = tableau(1)
                                Else
                                    Form1.chk_desinstalle.Checked = False
                                End If
                            Case "post"
                                ' An empty value unticks the box and clears the text, mirroring
                                ' the writer, which saves "post=" in that case.
                                If Not tableau(1) = Nothing Then
                                    Form1.chk_post.Checked = True
                                    Form1.txt_post.Text = tableau(1)
                                Else
                                    Form1.chk_post.Checked = False
                                    Form1.txt_post.Text = ""
                                End If
                            Case "installme"
                                If Not tableau(1) = Nothing Then
                                    Form1.installme = True
                                    Form1.txt_installme = tableau(1)
                                Else
                                    Form1.installme = False
                                    Form1.txt_installme = Nothing
                                End If
                            Case "letrainset"
                                Form1.le_trainset = tableau(1)
                        End Select
                    End If
                    ' Each line in this section appends a row, and the key "ts" in any case
                    ' restores the root-folder label; loading the same file twice therefore lists
                    ' every row twice.
                    If copie_paragraphe.Equals("liste") Then
                        l_item = New ListViewItem
                        If tableau(0).ToLower.Equals("ts") Then
                            l_item.Text = tableau(1)
                            l_item.SubItems.Add("Dossier racine de TS")
                            Form1.la_liste.Items.Add(l_item)
                        Else
                            l_item.Text = tableau(1)
                            l_item.SubItems.Add(tableau(0))
                            Form1.la_liste.Items.Add(l_item)
                        End If
                    End If
                End If

                nbr_ligne_lu += 1
                ' For a 40-line file, after 10 lines Int(10*100/40) gives 25; the clamp keeps the
                ' value at or below 100 if the file has more lines now than were counted.
                avance = Int(nbr_ligne_lu * 100 / nbr_ligne_fichier)
                If avance > 100 Then avance = 100
                Form1.progresse.Value = avance

            End While
            ' The bar is reset once the whole file has been read.
            Form1.progresse.Value = 0
        End Using
    End Sub
    ''' <summary>
    ''' Reads the whole file once and returns the number of lines, 0 for an empty file; with no
    ''' declared return type, the count comes back as an Object holding an Integer.
    ''' </summary>
    Public Function nbr_ligne(ByVal fichier As String)
        'compte le nbr de ligne d'un fichier
        Dim fichier_lu As StreamReader
        Dim ligne As String = "" 'chorde vide
        Dim compteur As Integer = 0
        fichier_lu = New StreamReader(fichier, System.Text.Encoding.Default)
        While fichier_lu.Peek <> -1
            ligne = fichier_lu.ReadLine
            compteur = compteur + 1
        End While
        fichier_lu.Close()
        nbr_ligne = compteur

    End Function
End Module
