' Adds or updates a client in the shared clients table of Gestionnaire.MonDataSet2 from this
' form's text boxes, then writes the whole dataset as XML to Gestionnaire.SavClientFile.
Imports System.data.OleDb

Public Class NouveauClient

    Dim existe As Boolean = False

    Private Sub Valider_Click(sender As System.Object, e As System.EventArgs) Handles Valider.Click
        ' Only an empty or single-space name is rejected; other blank input passes.
        If (NomText.Text <> "") And (NomText.Text <> " ") Then
            existe = False
            For Each row As DataRow In Gestionnaire.MonDataSet2.Tables("clients").Rows
                ' Every row matching both names is updated, not just the first.
                If row("Nom") = NomText.Text And row("Prenoms") = PrenomsText.Text Then
                    row("Contact") = ContactText.Text
                    row("Adresse") = AdresseText.Text
                    existe = True
                End If
            Next
            ' On update the form stays open; it closes only after an add or an input error.
            If existe = True Then
                Gestionnaire.MonDataSet2.WriteXml(Gestionnaire.SavClientFile)
                MsgBox("le contact existe dejà et donc a été modifié!")
            End If
            If existe = False Then
                ' A single-space Nom in the first row marks a placeholder table, which is emptied
                ' before adding; reading Rows(0) needs at least one row present.
                If Gestionnaire.MonDataSet2.Tables("clients").Rows(0)("Nom") = " " Then
                    Gestionnaire.MonDataSet2.Tables("clients").Clear()
                End If
                Gestionnaire.MonDataSet2.Tables("clients").Rows.Add(NomText.Text, PrenomsText.Text, ContactText.Text, AdresseText.Text)
                Gestionnaire.ClientsView.DataSource = Gestionnaire.MonDataSet2.Tables("clients")
                Gestionnaire.MonDataSet2.WriteXml(Gestionnaire.SavClientFile)
                Me.Close()

            End If

        Else
            MsgBox("Erreur de saisie")
            Me.Close()

        End If

    End Sub
End Class
