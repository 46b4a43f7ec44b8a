''' <summary>
''' Removes a stock product typed in TextBox1, logging it and saving both datasets, while refusing
''' to run during a sale. The click handler finds the product's row index in "stock", appends a
''' "Suppression" entry per matching row to the "ajout" table of MonDataSet3 and writes it to
''' Rapport. It then deletes that row and writes MonDataSet to SavStockFile before closing the form.
''' On load, TextBox1 gets the product names sorted ascending.
''' </summary>
Public Class SupprimerProduit
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' -1 means no match; the loop keeps the index of the last matching row.
    Dim i As Integer = -1

    For Each ligne As DataRow In Gestionnaire.MonDataSet.Tables("stock").Rows
      If ligne("Produit") = Me.TextBox1.Text Then
        i = Gestionnaire.MonDataSet.Tables("stock").Rows.IndexOf(ligne)
      End If
    Next

    ' A match at any row after the first is removed without further conditions.
    If i > 0 Then
      For Each ligne As DataRow In Gestionnaire.MonDataSet.Tables("stock").Rows
        If ligne("Produit") = Me.TextBox1.Text Then
          ' Each matching row is logged with its current values and the time, and the report file
          ' is rewritten after each addition.
          Gestionnaire.MonDataSet3.Tables("ajout").Rows.Add(ligne("Produit"), _
                                                            ligne("Qte"), _
                                                            "Suppression", _
                                                            ligne("Prixdachatdelunite"), _
                                                            ligne("PrixdeVenteUnitaire"), _
                                                            ligne("ValeurduStock"), _
                                                            Now)

          Gestionnaire.MonDataSet3.WriteXml(Gestionnaire.Rapport)
        End If
      Next

      ' Only the row at i is deleted; since Delete marks it, the written XML no longer contains
      ' it.
      Gestionnaire.MonDataSet.Tables("stock").Rows(i).Delete()
      Gestionnaire.MonDataSet.WriteXml(Gestionnaire.SavStockFile)
    ElseIf i = 0 And Not Gestionnaire.MonDataSet.Tables("stock").Rows.Count <= 1 Then
      For Each ligne As DataRow In Gestionnaire.MonDataSet.Tables("stock").Rows
        If ligne("Produit") = Me.TextBox1.Text Then
          Gestionnaire.MonDataSet3.Tables("ajout").Rows.Add(ligne("Produit"), _
                                                             ligne("Qte"), _
                                                             "Suppression", _
                                                             ligne("Prixdachatdelunite"), _
                                                             ligne("PrixdeVenteUnitaire"), _
                                                             ligne("ValeurduStock"), _
                                                             Now)

          Gestionnaire.MonDataSet3.WriteXml(Gestionnaire.Rapport)
        End If
      Next
      Gestionnaire.MonDataSet.Tables("stock").Rows(i).Delete()
      Gestionnaire.MonDataSet.WriteXml(Gestionnaire.SavStockFile)
    Else
      ' Reached on no match (i = -1) or when the match is the single row, e.g. one row typed
      ' exactly.
      MsgBox("le produit entré n'existe pas ou ne peut être supprimé parce qu'il est le seul dans la base de donnée !")
    End If

    ' The form closes whatever branch ran.
    Me.Close()
  End Sub

  Private Sub SupprimerProduit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The rest of Load still runs before the deferred close.
    If Gestionnaire.cont Then
      MsgBox("Vous avez une vente en cours")
      ' The close waits until the form is shown: under Mono a form closed inside its own Load stays open.
      BeginInvoke(New MethodInvoker(AddressOf Close))
    End If

    ' A VB array bound is the upper index, so this holds Count + 1 entries and the last one is an
    ' empty string.
    Dim Lestock(Gestionnaire.MonDataSet.Tables("stock").Rows.Count) As String
    Dim i As Integer = 0

    Dim ViewListeStock As New DataView(Gestionnaire.MonDataSet.Tables("stock"))
    ViewListeStock.Sort = "Produit ASC"
    For Each stock As DataRowView In ViewListeStock
      Lestock(i) = stock("Produit")
      i += 1
    Next
    Lestock(i) = ""
    ' The names become TextBox1's data source, trailing empty entry included.
    Me.TextBox1.DataSource = Lestock
    ViewListeStock.Dispose()
  End Sub

End Class
