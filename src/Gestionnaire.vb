Imports System.IO

Public Class Gestionnaire
    'Les carnets : societe, stock, clients, rapport (ajout, vend, vente) et codes (cod, commande, rech, rech2)
    Public SavDat As New DataSet
    Public MonDataSet As New DataSet
    Public MonDataSet2 As New DataSet
    Public MonDataSet3 As New DataSet
    Public RechDat As New DataSet
    Public par(6) As String                                           'Les 7 lignes du fichier de configuration

    Public mypath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\gererstion"
    Public BDDFile As String = mypath & "\gestdocs\codes.xml"
    Public SavFile As String = mypath & "\gestdocs\societe.xml"
    Public SavStockFile As String = mypath & "\gestdocs\stock.xml"
    Public SavClientFile As String = mypath & "\gestdocs\clients.xml"
    Public Rapport As String = mypath & "\gestdocs\rapport.xml"
    Public config As String = mypath & "\gestdocs\config.ini"
    Public PATHFICHIER As String = mypath & "\gestdocs\licence.txt"

    Public lire As Boolean = False                                    'les fichiers enregistrés ont été lus
    Public enregistrement As Boolean = False                          'l'enregistrement de la société est en cours
    Public cont As Boolean = False                                    'une vente est en cours
    Public dateVenteFixee As Boolean = False                          'la date de la vente en cours est fixée
    Public sommetot As Integer = 0                                    'total de la vente en cours
    Public datvend As DateTime                                        'date de la vente en cours

    ''' <summary>
    ''' Without the licence file the company is not registered yet: Demarrage opens and this
    ''' window stays hidden until it has registered. Otherwise the saved files are read back and
    ''' set up as Demarrage sets them up after writing them.
    ''' </summary>
    Private Sub Gestionnaire_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If File.Exists(PATHFICHIER) Then
            Relire(SavDat, SavFile)
            Relire(MonDataSet, SavStockFile)
            Relire(MonDataSet2, SavClientFile)
            Relire(MonDataSet3, Rapport)
            Relire(RechDat, BDDFile)
            lire = True
            StockView.DataSource = MonDataSet.Tables("stock")
            ClientsView.DataSource = MonDataSet2.Tables("clients")
            With ListView1
                .Columns.Add("No")
                .Columns.Add("DESIGNATION")
                .Columns.Add("QTE")
                .Columns.Add("P.UNIT")
                .Columns.Add("P.TOT")
            End With
            ' Search results written with the codes are not kept: both tables start empty.
            For Each nom As String In {"rech", "rech2"}
                If RechDat.Tables.Contains(nom) Then RechDat.Tables.Remove(nom)
            Next
            RechDat.Tables.Add("rech")
            RechDat.Tables("rech").Columns.Add("Nom", GetType(String))
            RechDat.Tables("rech").Columns.Add("Prenoms", GetType(String))
            RechDat.Tables("rech").Columns.Add("Contact", GetType(String))
            RechDat.Tables("rech").Columns.Add("Adresse", GetType(String))
            ResultatText2.DataSource = RechDat.Tables("rech")
            RechDat.Tables.Add("rech2")
            RechDat.Tables("rech2").Columns.Add("Produit", GetType(String))
            RechDat.Tables("rech2").Columns.Add("Qte", GetType(Integer))
            RechDat.Tables("rech2").Columns.Add("Prix de Vente", GetType(Integer))
            ResultatText.DataSource = RechDat.Tables("rech2")
        Else
            enregistrement = True
            Demarrage.Show()
        End If
    End Sub

    ' Read through a stream: ReadXml given a file name takes it for an address.
    Private Sub Relire(carnet As DataSet, fichier As String)
        Using flux As New FileStream(fichier, FileMode.Open, FileAccess.Read)
            carnet.ReadXml(flux)
        End Using
    End Sub

    Private Sub Gestionnaire_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If enregistrement Then Me.Visible = False
    End Sub

    ' Each button opens a new form: Vendre sizes its list from the stock when it is built.
    Private Sub BoutonAjouter_Click(sender As Object, e As EventArgs) Handles BoutonAjouter.Click
        Dim fenetre As New Ajouter
        fenetre.Show()
    End Sub

    Private Sub BoutonModifier_Click(sender As Object, e As EventArgs) Handles BoutonModifier.Click
        Dim fenetre As New Modifier
        fenetre.Show()
    End Sub

    Private Sub BoutonSupprimer_Click(sender As Object, e As EventArgs) Handles BoutonSupprimer.Click
        Dim fenetre As New SupprimerProduit
        fenetre.Show()
    End Sub

    Private Sub BoutonClient_Click(sender As Object, e As EventArgs) Handles BoutonClient.Click
        Dim fenetre As New NouveauClient
        fenetre.Show()
    End Sub

    Private Sub BoutonVendre_Click(sender As Object, e As EventArgs) Handles BoutonVendre.Click
        Dim fenetre As New Vendre
        fenetre.Show()
    End Sub

    Private Sub BoutonRapport_Click(sender As Object, e As EventArgs) Handles BoutonRapport.Click
        RapportFichier.Lance()
    End Sub

    ''' <summary>
    ''' Finishes the sale in progress: the running totals of each product go into its stock row,
    ''' each line becomes a "vend" row and the buyer's order a "commande" row.
    ''' </summary>
    Private Sub ValiderVente_Click(sender As Object, e As EventArgs) Handles ValiderVente.Click
        If cont Then
            For Each vente As DataRow In MonDataSet3.Tables("vente").Rows
                For Each rw As DataRow In MonDataSet.Tables("stock").Rows
                    If rw("Produit") = vente("nom") Then
                        rw("Qte") = vente("t0")
                        rw("Nombredejavendus") = vente("t1")
                        rw("Montantdesventes") = vente("t2")
                        rw("Beneficefait") = vente("t3")
                        rw("ValeurduStock") = vente("t4")
                    End If
                Next
            Next
            If MonDataSet3.Tables("vend").Rows(0)("Produit") = " " Then
                MonDataSet3.Tables("vend").Clear()
            End If
            For Each ligne As ListViewItem In ListView1.Items
                MonDataSet3.Tables("vend").Rows.Add(ligne.SubItems(1).Text, ligne.SubItems(2).Text, ligne.SubItems(3).Text, ligne.SubItems(4).Text, Benefice(ligne), datvend)
            Next
            RechDat.Tables("commande").Rows.Add(datvend, NomClientText.Text, sommetot)
            FermerVente()
        End If
    End Sub

    ''' <summary>Cancels the sale in progress: each line is logged as "Annulé" and the stock stays as it was.</summary>
    Private Sub AnnulerVente_Click(sender As Object, e As EventArgs) Handles AnnulerVente.Click
        For Each ligne As ListViewItem In ListView1.Items
            MonDataSet3.Tables("ajout").Rows.Add(ligne.SubItems(1).Text, ligne.SubItems(2).Text, "Annulé", ligne.SubItems(4).Text, Benefice(ligne), ligne.SubItems(4).Text, Date.Now)
        Next
        FermerVente()
    End Sub

    ' The profit of a sale line: its amount less the purchase price of its quantity, as Vendre computes it.
    Private Function Benefice(ligne As ListViewItem) As Integer
        Dim achat As Integer = 0
        For Each rw As DataRow In MonDataSet.Tables("stock").Rows
            If rw("Produit") = ligne.SubItems(1).Text Then achat = rw("Prixdachatdelunite")
        Next
        Return CInt(ligne.SubItems(4).Text) - achat * CInt(ligne.SubItems(2).Text)
    End Function

    ' Closes the sale: the running totals go back to their placeholder row, as Demarrage left them.
    Private Sub FermerVente()
        MonDataSet3.Tables("vente").Clear()
        MonDataSet3.Tables("vente").Rows.Add(" ", 0, 0, 0, 0, 0)
        ListView1.Items.Clear()
        sommetot = 0
        TextBox2.Clear()
        cont = False
        dateVenteFixee = False
        MonDataSet.WriteXml(SavStockFile)
        MonDataSet3.WriteXml(Rapport)
        RechDat.WriteXml(BDDFile)
        StockView.DataSource = MonDataSet.Tables("stock")
    End Sub

    Private Sub RechercheProduit_TextChanged(sender As Object, e As EventArgs) Handles RechercheProduit.TextChanged
        RechDat.Tables("rech2").Clear()
        For Each rw As DataRow In MonDataSet.Tables("stock").Rows
            If rw("Produit").Contains(RechercheProduit.Text) Then
                RechDat.Tables("rech2").Rows.Add(rw("Produit"), rw("Qte"), rw("PrixdeVenteUnitaire"))
            End If
        Next
    End Sub

    Private Sub RechercheClient_TextChanged(sender As Object, e As EventArgs) Handles RechercheClient.TextChanged
        RechDat.Tables("rech").Clear()
        For Each rw As DataRow In MonDataSet2.Tables("clients").Rows
            If rw("Nom").Contains(RechercheClient.Text) Then
                RechDat.Tables("rech").Rows.Add(rw("Nom"), rw("Prenoms"), rw("Contact"), rw("Adresse"))
            End If
        Next
    End Sub
End Class
