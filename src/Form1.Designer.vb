<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_name = New System.Windows.Forms.Label
        Me.txt_name = New System.Windows.Forms.TextBox
        Me.lbl_branding_text = New System.Windows.Forms.Label
        Me.txt_branding_text = New System.Windows.Forms.TextBox
        Me.lbl_licence = New System.Windows.Forms.Label
        Me.txt_licence = New System.Windows.Forms.TextBox
        Me.lbl_outfile = New System.Windows.Forms.Label
        Me.txt_outfile = New System.Windows.Forms.TextBox
        Me.lbl_icone = New System.Windows.Forms.Label
        Me.txt_icone = New System.Windows.Forms.TextBox
        Me.lbl_header_image = New System.Windows.Forms.Label
        Me.txt_header_image = New System.Windows.Forms.TextBox
        Me.lbl_compression = New System.Windows.Forms.Label
        Me.cbx_compression = New System.Windows.Forms.ComboBox
        Me.lbl_style_prog = New System.Windows.Forms.Label
        Me.cbx_style_prog = New System.Windows.Forms.ComboBox
        Me.chk_desinstalle = New System.Windows.Forms.CheckBox
        Me.chk_post = New System.Windows.Forms.CheckBox
        Me.txt_post = New System.Windows.Forms.TextBox
        Me.la_liste = New System.Windows.Forms.ListView
        Me.col_fichier = New System.Windows.Forms.ColumnHeader
        Me.col_destination = New System.Windows.Forms.ColumnHeader
        Me.btn_ouvrir = New System.Windows.Forms.Button
        Me.btn_enregistrer = New System.Windows.Forms.Button
        Me.progresse = New System.Windows.Forms.ProgressBar
        Me.SuspendLayout()
        Me.lbl_name.AutoSize = True
        Me.lbl_name.Location = New System.Drawing.Point(12, 15)
        Me.lbl_name.Name = "lbl_name"
        Me.lbl_name.Text = "Nom"
        Me.txt_name.Location = New System.Drawing.Point(130, 12)
        Me.txt_name.Name = "txt_name"
        Me.txt_name.Size = New System.Drawing.Size(300, 20)
        Me.lbl_branding_text.AutoSize = True
        Me.lbl_branding_text.Location = New System.Drawing.Point(12, 42)
        Me.lbl_branding_text.Name = "lbl_branding_text"
        Me.lbl_branding_text.Text = "Marque"
        Me.txt_branding_text.Location = New System.Drawing.Point(130, 39)
        Me.txt_branding_text.Name = "txt_branding_text"
        Me.txt_branding_text.Size = New System.Drawing.Size(300, 20)
        Me.lbl_licence.AutoSize = True
        Me.lbl_licence.Location = New System.Drawing.Point(12, 69)
        Me.lbl_licence.Name = "lbl_licence"
        Me.lbl_licence.Text = "Licence"
        Me.txt_licence.Location = New System.Drawing.Point(130, 66)
        Me.txt_licence.Name = "txt_licence"
        Me.txt_licence.Size = New System.Drawing.Size(300, 20)
        Me.lbl_outfile.AutoSize = True
        Me.lbl_outfile.Location = New System.Drawing.Point(12, 96)
        Me.lbl_outfile.Name = "lbl_outfile"
        Me.lbl_outfile.Text = "Programme créé"
        Me.txt_outfile.Location = New System.Drawing.Point(130, 93)
        Me.txt_outfile.Name = "txt_outfile"
        Me.txt_outfile.Size = New System.Drawing.Size(300, 20)
        Me.lbl_icone.AutoSize = True
        Me.lbl_icone.Location = New System.Drawing.Point(12, 123)
        Me.lbl_icone.Name = "lbl_icone"
        Me.lbl_icone.Text = "Icône"
        Me.txt_icone.Location = New System.Drawing.Point(130, 120)
        Me.txt_icone.Name = "txt_icone"
        Me.txt_icone.Size = New System.Drawing.Size(300, 20)
        Me.lbl_header_image.AutoSize = True
        Me.lbl_header_image.Location = New System.Drawing.Point(12, 150)
        Me.lbl_header_image.Name = "lbl_header_image"
        Me.lbl_header_image.Text = "Image d'en-tête"
        Me.txt_header_image.Location = New System.Drawing.Point(130, 147)
        Me.txt_header_image.Name = "txt_header_image"
        Me.txt_header_image.Size = New System.Drawing.Size(300, 20)
        Me.lbl_compression.AutoSize = True
        Me.lbl_compression.Location = New System.Drawing.Point(12, 177)
        Me.lbl_compression.Name = "lbl_compression"
        Me.lbl_compression.Text = "Compression"
        Me.cbx_compression.Items.AddRange(New Object() {"Zlib", "BZip2", "LZMA"})
        Me.cbx_compression.Location = New System.Drawing.Point(130, 174)
        Me.cbx_compression.Name = "cbx_compression"
        Me.cbx_compression.Size = New System.Drawing.Size(300, 20)
        Me.lbl_style_prog.AutoSize = True
        Me.lbl_style_prog.Location = New System.Drawing.Point(12, 204)
        Me.lbl_style_prog.Name = "lbl_style_prog"
        Me.lbl_style_prog.Text = "Présentation"
        Me.cbx_style_prog.Items.AddRange(New Object() {"Moderne", "U-Moderne"})
        Me.cbx_style_prog.Location = New System.Drawing.Point(130, 201)
        Me.cbx_style_prog.Name = "cbx_style_prog"
        Me.cbx_style_prog.Size = New System.Drawing.Size(300, 20)
        Me.chk_desinstalle.AutoSize = True
        Me.chk_desinstalle.Location = New System.Drawing.Point(12, 228)
        Me.chk_desinstalle.Name = "chk_desinstalle"
        Me.chk_desinstalle.Text = "Créer un désinstalleur"
        Me.chk_post.AutoSize = True
        Me.chk_post.Location = New System.Drawing.Point(12, 255)
        Me.chk_post.Name = "chk_post"
        Me.chk_post.Text = "Exécuter après"
        Me.txt_post.Location = New System.Drawing.Point(130, 255)
        Me.txt_post.Name = "txt_post"
        Me.txt_post.Size = New System.Drawing.Size(300, 20)
        Me.la_liste.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_fichier, Me.col_destination})
        Me.la_liste.Location = New System.Drawing.Point(12, 285)
        Me.la_liste.Name = "la_liste"
        Me.la_liste.Size = New System.Drawing.Size(418, 150)
        Me.la_liste.View = System.Windows.Forms.View.Details
        Me.col_fichier.Text = "Fichier ou dossier"
        Me.col_fichier.Width = 200
        Me.col_destination.Text = "Destination"
        Me.col_destination.Width = 200
        Me.btn_ouvrir.Image = Global.NsisTS.My.Resources.Resources.ouvrir_boite_mini
        Me.btn_ouvrir.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ouvrir.Location = New System.Drawing.Point(12, 445)
        Me.btn_ouvrir.Name = "btn_ouvrir"
        Me.btn_ouvrir.Size = New System.Drawing.Size(100, 25)
        Me.btn_ouvrir.Text = "Ouvrir"
        Me.btn_ouvrir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_enregistrer.Location = New System.Drawing.Point(118, 445)
        Me.btn_enregistrer.Name = "btn_enregistrer"
        Me.btn_enregistrer.Size = New System.Drawing.Size(100, 25)
        Me.btn_enregistrer.Text = "Enregistrer"
        Me.progresse.Location = New System.Drawing.Point(230, 447)
        Me.progresse.Name = "progresse"
        Me.progresse.Size = New System.Drawing.Size(200, 20)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 482)
        Me.Controls.Add(Me.lbl_name)
        Me.Controls.Add(Me.txt_name)
        Me.Controls.Add(Me.lbl_branding_text)
        Me.Controls.Add(Me.txt_branding_text)
        Me.Controls.Add(Me.lbl_licence)
        Me.Controls.Add(Me.txt_licence)
        Me.Controls.Add(Me.lbl_outfile)
        Me.Controls.Add(Me.txt_outfile)
        Me.Controls.Add(Me.lbl_icone)
        Me.Controls.Add(Me.txt_icone)
        Me.Controls.Add(Me.lbl_header_image)
        Me.Controls.Add(Me.txt_header_image)
        Me.Controls.Add(Me.lbl_compression)
        Me.Controls.Add(Me.cbx_compression)
        Me.Controls.Add(Me.lbl_style_prog)
        Me.Controls.Add(Me.cbx_style_prog)
        Me.Controls.Add(Me.chk_desinstalle)
        Me.Controls.Add(Me.chk_post)
        Me.Controls.Add(Me.txt_post)
        Me.Controls.Add(Me.la_liste)
        Me.Controls.Add(Me.btn_ouvrir)
        Me.Controls.Add(Me.btn_enregistrer)
        Me.Controls.Add(Me.progresse)
        Me.Name = "Form1"
        Me.Text = "NsisTS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_name As System.Windows.Forms.Label
    Friend WithEvents txt_name As System.Windows.Forms.TextBox
    Friend WithEvents lbl_branding_text As System.Windows.Forms.Label
    Friend WithEvents txt_branding_text As System.Windows.Forms.TextBox
    Friend WithEvents lbl_licence As System.Windows.Forms.Label
    Friend WithEvents txt_licence As System.Windows.Forms.TextBox
    Friend WithEvents lbl_outfile As System.Windows.Forms.Label
    Friend WithEvents txt_outfile As System.Windows.Forms.TextBox
    Friend WithEvents lbl_icone As System.Windows.Forms.Label
    Friend WithEvents txt_icone As System.Windows.Forms.TextBox
    Friend WithEvents lbl_header_image As System.Windows.Forms.Label
    Friend WithEvents txt_header_image As System.Windows.Forms.TextBox
    Friend WithEvents lbl_compression As System.Windows.Forms.Label
    Friend WithEvents cbx_compression As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_style_prog As System.Windows.Forms.Label
    Friend WithEvents cbx_style_prog As System.Windows.Forms.ComboBox
    Friend WithEvents chk_desinstalle As System.Windows.Forms.CheckBox
    Friend WithEvents chk_post As System.Windows.Forms.CheckBox
    Friend WithEvents txt_post As System.Windows.Forms.TextBox
    Friend WithEvents la_liste As System.Windows.Forms.ListView
    Friend WithEvents col_fichier As System.Windows.Forms.ColumnHeader
    Friend WithEvents col_destination As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn_ouvrir As System.Windows.Forms.Button
    Friend WithEvents btn_enregistrer As System.Windows.Forms.Button
    Friend WithEvents progresse As System.Windows.Forms.ProgressBar
End Class
