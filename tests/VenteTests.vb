Public Class VenteTests
    Inherits TestSurDonnees

    Private Sub Stock()
        Inscrire()
        AjouterProduit("Savon", "SAV01", "12", "150", "200")
        AjouterProduit("Riz", "RIZ01", "10", "100", "150")
    End Sub

    <Fact>
    Public Sub Vendre_AjouteLesLignesALaVenteEnCours()
        Stock()
        FenetrePrincipale.BoutonVendre.PerformClick()
        Dim vente = Ouverte(Of Vendre)()
        vente.ComboBox1.SelectedItem = "Savon"
        Assert.Equal("200", vente.TextBox2.Text)
        vente.TextBox1.Text = "3"
        Assert.Empty(Boites.Cliquer(vente.OkPrix))
        Assert.Equal({"600", "150"}, {vente.TextBox3.Text, vente.TextBox4.Text})
        Assert.Empty(Boites.Cliquer(vente.Ok))
        Assert.Empty(Application.OpenForms.OfType(Of Vendre)())
        Assert.True(FenetrePrincipale.cont)
        Assert.Equal(600, FenetrePrincipale.sommetot)

        FenetrePrincipale.BoutonVendre.PerformClick()
        vente = Ouverte(Of Vendre)()
        vente.CodeText.Text = "RI"
        Assert.Equal("Riz", vente.ComboBox1.Text)
        vente.TextBox1.Text = "2"
        Assert.Empty(Boites.Cliquer(vente.OkPrix))
        Assert.Empty(Boites.Cliquer(vente.Ok))
        Assert.Empty(VendreLigne("Savon", "4"))

        Dim lignes = FenetrePrincipale.ListView1.Items.Cast(Of ListViewItem)().Select(Function(l) String.Join(" ", l.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text)))
        Assert.Equal({"1 Savon 3 200 600", "2 Riz 2 150 300", "3 Savon 4 200 800"}, lignes)
        Assert.Equal("1700", FenetrePrincipale.TextBox2.Text)
        Dim savon = FenetrePrincipale.MonDataSet3.Tables("vente").Select("nom = 'Savon'").Single()
        Assert.Equal({5, 7, 1400, 350, 750}, {savon("t0"), savon("t1"), savon("t2"), savon("t3"), savon("t4")})
    End Sub

    <Fact>
    Public Sub Vendre_RefuseTropDeQuantiteUnProduitEpuiseEtDesLettres()
        Stock()
        AjouterProduit("Sel", "SEL01", "0", "10", "20")
        Assert.Equal({"Ce Produit n'est n'est pas assez dans le stock pour cette vente.", "Erreur! cliquez sur le bouton ok d'abord"}, VendreLigne("Savon", "13"))
        Assert.Equal({"Vous avez entré des lettres à la place des chiffres. Merci de revoir les champs.", "Erreur! cliquez sur le bouton ok d'abord"}, VendreLigne("Savon", "trois"))
        Assert.Contains("Ce Produit est fini dans le stock et ne peut être vendu.", VendreLigne("Sel", "1"))
        Assert.Empty(VendreLigne("Savon", "12"))
        Assert.Contains("Le reste de ce produit vient d'être vendu.", VendreLigne("Savon", "1"))
        Assert.Equal(1, FenetrePrincipale.ListView1.Items.Count)
        Assert.Equal(2400, FenetrePrincipale.sommetot)
    End Sub

    <Fact>
    Public Sub ApresRedemarrage_ModifierEtSupprimerRefusentPendantUneVente()
        Stock()
        Demarrer()
        Assert.Empty(VendreLigne("Riz", "2"))
        Assert.Equal({"Vous avez une vente en cours"}, Boites.Cliquer(FenetrePrincipale.BoutonModifier))
        Assert.Equal({"Vous avez une vente en cours"}, Boites.Cliquer(FenetrePrincipale.BoutonSupprimer))
        Attendre()
        Assert.Empty(Application.OpenForms.OfType(Of Modifier)())
        Assert.Empty(Application.OpenForms.OfType(Of SupprimerProduit)())
        Assert.Equal(2, FenetrePrincipale.MonDataSet.Tables("stock").Rows.Count)
        Assert.Equal("300", FenetrePrincipale.TextBox2.Text)
    End Sub
End Class
