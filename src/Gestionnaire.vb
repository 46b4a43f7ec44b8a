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
    Public bobo As Boolean = False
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
End Class
