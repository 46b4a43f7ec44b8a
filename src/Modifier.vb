Imports System.IO
Imports System.Data
Public Class Modifier

    Private chem As String                                             'chemin de l'image choisie par le clich sur ChoixImage
    Private pa As Integer                                             'Prix d'achat du produit
    Private pv As Integer                                            'Prix de vente du produit
    Private imach As Boolean = False                                  'indique si un fichier image a été choisit ou pas avec la coisx dautoriser à sauvegarder

    Private Sub Valider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Valider.Click                                               'Procédure au clique sur valider
        ' And evaluates all three tests; each box must parse. IsNumeric accepts decimals, and CInt
        ' then rounds half to even, so 12.5 is stored as 12 and 13.5 as 14.
        If IsNumeric(QteText.Text) And IsNumeric(PUniteText.Text) And IsNumeric(PrixAchatText.Text) Then                          'teste si le text antré est une valeur numérique
            Dim Oper As String                                                                                                     'Pour la charge dans un Dataset3
            Dim VDS As Integer = 0                                                                                                    'Valeur du stock dans un Dataset3
            Dim Qteenstock As Integer = 0                                                                                               'quantite en stock avant oppération
            For Each rw As DataRow In Gestionnaire.MonDataSet.Tables("stock").Rows             'Parcours la table stock du dataset1 ligne par ligne
                ' The loop does not stop at the first match, so every row with this name is
                ' updated, and VDS, pa and pv keep the last match's values.
                If rw("Produit") = ProdText.Text Then                                         'Si le produit choisi est la meme colone de produit de la table stock alors...
                    Qteenstock = rw("Qte")                                                  'donner la valeur contenue sous la forme entiere à qte
                    ' A quantity of zero or less leaves Qte unchanged, but the prices below are
                    ' still written.
                    If RadioButton1.Checked = True And CInt(QteText.Text) > 0 Then                 'Cas ou Ajout
                        rw("Qte") = CInt(QteText.Text) + Qteenstock
                    ElseIf RadioButton2.Checked = True And CInt(QteText.Text) > 0 Then            'Cas ou Retrait
                        rw("Qte") = Qteenstock - CInt(QteText.Text)
                    End If
                    ' The stock value uses the new quantity and the new purchase price, e.g. 10 in
                    ' stock, add 5, price 3: Qte 15, value 45.
                    VDS = rw("Qte") * CInt(PrixAchatText.Text)                             'calculer la valeur du stock et la mettre dans VDS
                    ' The old prices must be read before the writes below; the price-only test
                    ' after the loop compares against them.
                    pa = rw("Prixdachatdelunite")                                    'Stocker le prix d'achat avant changement dans pa
                    pv = rw("PrixdeVenteUnitaire")                                   'Stocker le prix de vente avant changement dans pv
                    rw("PrixdeVenteUnitaire") = CInt(PUniteText.Text)              'Remplacer l'ancien parametre par le nouveau du dataset1 ( PX de vente)
                    rw("ValeurduStock") = VDS                                     'Remplacer l'ancien parametre par le nouveau du dataset1 ( Valeur du stock)
                    rw("Prixdachatdelunite") = CInt(PrixAchatText.Text)            'Remplacer l'ancien parametre par le nouveau du dataset1 ( Prix d'achat )
                End If
            Next
            Gestionnaire.StockView.DataSource = Gestionnaire.MonDataSet.Tables("stock")       'Rafraichir l'affichage du stock
            ' The stock file is written before the report row is added, even when no change is
            ' found.
            Gestionnaire.MonDataSet.WriteXml(Gestionnaire.SavStockFile)                    'Sauvegarder le stock
            ' Same test as in the loop, so a report row exists only when Qte was changed. It logs
            ' the quantity moved and the new total value.
            If RadioButton1.Checked = True And CInt(QteText.Text) > 0 Then                          'Cas ou Ajout
                Oper = "Ajout"
                Gestionnaire.MonDataSet3.Tables("ajout").Rows.Add(ProdText.Text, CInt(QteText.Text), Oper, CInt(PrixAchatText.Text), CInt(PUniteText.Text), VDS, Date.Now)                         'Sauvegarder les modifications
                Gestionnaire.MonDataSet3.WriteXml(Gestionnaire.Rapport)

            ElseIf RadioButton2.Checked = True And CInt(QteText.Text) > 0 Then                              'Cas ou Retrait
                Oper = "Retrait"
                Gestionnaire.MonDataSet3.Tables("ajout").Rows.Add(ProdText.Text, CInt(QteText.Text), Oper, CInt(PrixAchatText.Text), CInt(PUniteText.Text), VDS, Date.Now)                         'Sauvegarder les modifications
                Gestionnaire.MonDataSet3.WriteXml(Gestionnaire.Rapport)

            ElseIf pa <> CInt(PrixAchatText.Text) Or pv <> CInt(PUniteText.Text) Then                      'Si une modif a été appliqué sur les prix d'achat ou de vente
                Gestionnaire.MonDataSet3.Tables("ajout").Rows.Add(ProdText.Text, 0, "-", CInt(PrixAchatText.Text), CInt(PUniteText.Text), VDS, Date.Now)
                Gestionnaire.MonDataSet3.WriteXml(Gestionnaire.Rapport)
            Else
                ' The window still closes, and a chosen image is still copied.
                MsgBox("Vous n'avez fait aucune modification")
            End If
            If imach = True Then                                                      'oui si une modif image a été appliqué

                ' File.Copy without overwrite fails if the target exists, so the old file is
                ' deleted first.
                If File.Exists(Gestionnaire.mypath & "\gestdocs\images\" & ProdText.Text & ".png") Then  'Si une image est associée à ce produit alors on la supprimer
                    File.Delete(Gestionnaire.mypath & "\gestdocs\images\" & ProdText.Text & ".png")     'on copie la nouvelle a la place
                    File.Copy(chem, Gestionnaire.mypath & "\gestdocs\images\" & ProdText.Text & ".png")
                    MsgBox("l'image a bien été modifiée")
                Else
                    File.Copy(chem, Gestionnaire.mypath & "\gestdocs\images\" & ProdText.Text & ".png")
                    MsgBox("l'image a bien été ajoutée")
                End If
            End If
            Me.Close()                                                               'Fermer la fenetre
        Else
            MsgBox("Vous avez entré des lettres à la place des chiffres. Merci de recommencer.")
        End If
    End Sub

    Private Sub Modifier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The close waits until the form is shown: under Mono a form closed inside its own Load stays open.
        If Gestionnaire.cont = True Then MsgBox("Vous avez une vente en cours") : BeginInvoke(New MethodInvoker(AddressOf Close))
        Dim i As Integer                                                                    'Cette procedure sert à charger le combo box de produit
        ' VB array bounds are inclusive: 3 rows give Prod(0..3), so the last entry is an empty
        ' string and shows as a blank choice.
        Dim Prod(Gestionnaire.MonDataSet.Tables("stock").Rows.Count) As String              'Creer un DataView Prod avec la colonne Produit ou teste les produits en stock et on les charge dans Prod ligne par ligne
        i = 0
        Dim View As New System.Data.DataView(Gestionnaire.MonDataSet.Tables("stock"))
        View.Sort = "Produit ASC"
        For Each rw As DataRowView In View
            Prod(i) = rw("Produit")
            i = i + 1
        Next
        Prod(i) = ""
        ProdText.DataSource = Prod
        View.Dispose()
    End Sub

    Private Sub ProdText_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProdText.SelectedIndexChanged        'Procedure au changement de la selection du combo boxe produit
        ' The blank entry fails this test, so the fields keep the previous product's values.
        If ProdText.Text <> "" And ProdText.Text <> " " Then                             'Si la selection est differente de vide
            Label2.Visible = True                                                          'A chaque changement de produit on applique ce modele d'affichage
            RadioButton1.Visible = True
            RadioButton2.Visible = True
            PrixAchatText.ReadOnly = False
            PUniteText.ReadOnly = False
            For Each rw As DataRow In Gestionnaire.MonDataSet.Tables("stock").Rows         'Charger les prix d'achat et de vente associés et mettre qte à 0 pour ne pas avoir de confusion
                If (rw("Produit") = ProdText.SelectedValue) Then
                    PUniteText.Text = rw("PrixdeVenteUnitaire")
                    PrixAchatText.Text = rw("Prixdachatdelunite")
                    ' Quantity goes back to 0 so an amount typed for the previous product is not
                    ' applied to this one.
                    QteText.Text = 0
                End If
            Next
        End If
        ' Also runs for a blank selection, which then looks for a file named ".png".
        If File.Exists(Gestionnaire.mypath & "\gestdocs\images\" & ProdText.Text & ".png") Then       'Si une image associée à un produit existe alors on affiche le thumbnail dans PictureBox1
            Dim Mynewimg As Image = Image.FromFile(Gestionnaire.mypath & "\gestdocs\images\" & ProdText.Text & ".png")
            PictureBox1.Image = Mynewimg.GetThumbnailImage(PictureBox1.Width, PictureBox1.Height, Nothing, Nothing)
            ' Image.FromFile keeps the file locked until disposed. Only the thumbnail is kept, so
            ' the file can later be deleted and replaced.
            Mynewimg.Dispose()
        Else            'Or on l'efface
            PictureBox1.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Either direction unlocks the quantity box; until one is checked Valider changes no Qte.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged          'Comportement en cas d'Ajout 
        QteText.ReadOnly = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged           'Comportement en cas de retrait
        QteText.ReadOnly = False
    End Sub

    Private Sub ChoixImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChoixImage.Click            'Procedure sur le click de changer image
        If ProdText.Text <> "" And ProdText.Text <> " " Then                                           'Si on a un produit selectioné
            Dim choix As DialogResult = Gestionnaire.OpenFileDialog1.ShowDialog()                      'Donner accès a la fenetre de selection de fichier à l'utilisateur
            chem = Gestionnaire.OpenFileDialog1.FileName                                            'Récupèrer le chemin où il a été stocké
            ' A cancelled dialog still holds the last file chosen, so it changes nothing.
            If choix = DialogResult.OK And System.IO.File.Exists(chem) Then                       'S'il existe

                Dim newImg As Image
                Try
                    ' An unreadable image throws here and leaves imach and the picture as they
                    ' were.
                    Dim source As Image = Image.FromFile(chem)
                    newImg = source.GetThumbnailImage(PictureBox1.Width, PictureBox1.Height, Nothing, Nothing)
                    source.Dispose()
                    PictureBox1.Image = newImg                                              'Afficher le Thumbnail de l'image dans PictureBox1
                    ' The file is only copied into the images folder when Valider is clicked.
                    imach = True                                                        'Indiquer qu'une image a été seléctioné pour être copier dans le dossier image lorsque le client clique sur valider
                Catch ex As Exception
                    MsgBox("Erreur de format de fichier")
                End Try

            End If
        Else
            MsgBox("choisissez le produit d'abord")
        End If
    End Sub
End Class
