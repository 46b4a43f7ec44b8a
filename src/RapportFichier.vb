''' <summary>
''' Report totals are module fields, so they keep their values between calls to Lance. The sales
''' totals are zeroed once the report body has been written, or has failed.
''' </summary>
Module RapportFichier
    ''' <summary>
    ''' Running sum of the "Benef" column over the sale rows listed in the last table. The field is
    ''' an Integer, so each late-bound addition is rounded to a whole number. For example, adding
    ''' 12.5 to 0 stores 12.
    ''' </summary>
    Dim benefice As Integer = 0
    ''' <summary>
    ''' Running sum of the "Total" column over the listed sale rows, printed as the total of sales.
    ''' It is rounded to a whole number in the same way as benefice.
    ''' </summary>
    Dim somme As Integer = 0
    ''' <summary>
    ''' Sum of the "PV" column over the rows listed in the sale cancellation table. Unlike the sales
    ''' totals, Lance does not set it back to zero.
    ''' </summary>
    Dim benefice2 As Integer = 0
    ''' <summary>
    ''' Sum of the "Prix" column over the listed cancellation rows. Like benefice2, it keeps its
    ''' value from one call to the next.
    ''' </summary>
    Dim somme2 As Integer = 0
    ''' <summary>
    ''' Writes the PDF report for the day or month chosen in Gestionnaire, then opens it. Nothing is
    ''' written if the folder dialog is cancelled, and a report that fails is neither finished nor opened.
    ''' </summary>
    Public Sub Lance()
        ' The dialog, the date text boxes and the data sets all belong to the Gestionnaire form.
        ' Lance therefore needs that form loaded with its tables filled before it is called.
        Gestionnaire.FolderBrowserDialog1.Description = "Choisir l'emplacement du fichier"
        If Gestionnaire.FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            Dim Emplacement As String = Gestionnaire.FolderBrowserDialog1.SelectedPath()

            Dim MonDocument As New iTextSharp.text.Document
            Dim OneCell As New iTextSharp.text.pdf.PdfPCell

            ' The name is built from the current time with unpadded parts. For example, on day 5
            ' of month 3 at 9:05:07 the name starts "Rapport du 5-3-", then the year, then " --
            ' 9h5mn7.pdf".
            Dim NomFichier As String = Emplacement & "\Rapport du " & System.DateTime.Now.Day & "-" & System.DateTime.Now.Month & "-" & System.DateTime.Now.Year & " --" & " " & System.DateTime.Now.Hour & "h" & System.DateTime.Now.Minute & "mn" & System.DateTime.Now.Second & ".pdf"
            ' Declared outside the Try so that the Catch can close the stream if one was created.
            Dim Flux As System.IO.FileStream = Nothing
            Try
                ' FileMode.Create replaces any file that already has this name. A second report
                ' made within the same second therefore overwrites the first.
                Flux = New System.IO.FileStream(NomFichier, System.IO.FileMode.Create)
                ' The writer must be bound to the document and stream before Open. The returned
                ' writer is not kept because the document drives it from here on.
                iTextSharp.text.pdf.PdfWriter.GetInstance(MonDocument, Flux)
                ' Content can only be added after Open. From this point any exception leaves the
                ' document open and goes to the Catch.
                MonDocument.Open()

                ' This single empty paragraph is reused as a line break between phrases and
                ' tables. Its SpacingBefore is changed before some of the adds to set the size of
                ' the gap.
                Dim para As New iTextSharp.text.Paragraph

                Dim fontPath As String
                ' Registering the Windows font folder is what lets GetFont find "Comic Sans MS" by
                ' its family name below.
                fontPath = iTextSharp.text.FontFactory.RegisterDirectory("C:\windows\Fonts")
                ' This 14-point bold italic font is used only for the three company lines.
                Dim font As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Comic Sans MS", 14, iTextSharp.text.Font.BOLDITALIC)

                ' Reads the first row of the "societe" table. If that table is missing or has no
                ' rows, the exception ends the report through the Catch.
                Dim phrase As New iTextSharp.text.Phrase("    Société : " & Gestionnaire.SavDat.Tables("societe").Rows(0).Item("Nom"), font)
                MonDocument.Add(phrase)
                MonDocument.Add(para)
                phrase = New iTextSharp.text.Phrase("    Adresse : " & Gestionnaire.SavDat.Tables("societe").Rows(0).Item("Adresse"), font)
                MonDocument.Add(phrase)
                MonDocument.Add(para)
                phrase = New iTextSharp.text.Phrase("    Contact : " & Gestionnaire.SavDat.Tables("societe").Rows(0).Item("Contact"), font)
                MonDocument.Add(phrase)
                para.SpacingBefore = 10
                MonDocument.Add(para)

                ' A larger 20-point font is used for the report date line only. Later phrases
                ' created without a font use the library's default font.
                font = iTextSharp.text.FontFactory.GetFont("Comic Sans MS", 20, iTextSharp.text.Font.BOLDITALIC)

                phrase = New iTextSharp.text.Phrase("        Rapport effectué le : " & System.DateTime.Now, font)
                MonDocument.Add(phrase)
                para.SpacingBefore = 10
                MonDocument.Add(para)

                ' In month mode the day field is empty or a single space, so the day slot in this
                ' heading comes out blank.
                phrase = New iTextSharp.text.Phrase("    Tableau des mouvements et modifications dans le stock du : " & Gestionnaire.JourText.Text & "/" & Gestionnaire.Mois.Text & "/" & Gestionnaire.Anne.Text)
                MonDocument.Add(phrase)
                para.SpacingBefore = 5
                MonDocument.Add(para)

                'Début - Tableau des Ajouts
                phrase = New iTextSharp.text.Phrase("            Tableau des ajouts")
                MonDocument.Add(phrase)

                ' Each section prints its header as a separate six-column table. Each matching
                ' record then becomes its own one-row table with the same column count, so the
                ' columns line up down the page.
                Dim MonTablea As New iTextSharp.text.pdf.PdfPTable(6)
                OneCell.Colspan = 6
                MonTablea.AddCell("Date")
                MonTablea.AddCell("Produit")
                MonTablea.AddCell("Qte")
                MonTablea.AddCell("Prix-vente")
                MonTablea.AddCell("Prix-achat")
                MonTablea.AddCell("Valeur-stock")
                MonDocument.Add(MonTablea)
                ' The four stock sections and the cancellation section all walk the same "ajout"
                ' table. They differ only in the Mode value they keep: "Ajout", "Retrait", "-",
                ' "Suppression" or "Annulé". A row with any other Mode appears in none of them.
                For Each dr As DataRow In Gestionnaire.MonDataSet3.Tables("ajout").Rows
                    ' Assigning the cell to a Date throws if it holds DBNull or text that cannot
                    ' convert. That exception ends the report through the Catch.
                    Dim datet As Date = dr.Item("Date")
                    ' A day field holding "" or a single space selects month mode. Any other text
                    ' selects day mode, and that text must convert to a number in the comparisons
                    ' below, or the conversion error goes to the Catch.
                    If (Gestionnaire.JourText.Text <> "" And Gestionnaire.JourText.Text <> " ") Then
                        ' Example: with day "5", month "3" and a year typed, a row dated the 5th
                        ' of month 3 of that year with Mode "Ajout" is listed, while one dated the
                        ' 6th is not. And evaluates every operand, so Mode is read even when the
                        ' date does not match.
                        If datet.Day = Gestionnaire.JourText.Text And datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text And dr.Item("Mode") = "Ajout" Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(6)
                            OneCell.Colspan = 6
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("PV"))
                            MonTable2.AddCell(dr.Item("Prix"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)
                        End If
                    Else
                        ' Month mode ignores the day entirely. With the day field empty and month
                        ' "3", every "Ajout" row from month 3 of the given year is listed.
                        If datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text And dr.Item("Mode") = "Ajout" Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(6)
                            OneCell.Colspan = 6
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("PV"))
                            MonTable2.AddCell(dr.Item("Prix"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)

                        End If
                    End If
                Next
                ' A 5-point gap separates the additions table from the next section heading.
                para.SpacingBefore = 5
                MonDocument.Add(para)

                'Début - Tableau des Retraits
                phrase = New iTextSharp.text.Phrase("            Tableau des retraits")
                MonDocument.Add(phrase)

                Dim MonTablea2 As New iTextSharp.text.pdf.PdfPTable(6)
                OneCell.Colspan = 6
                MonTablea2.AddCell("Date")
                MonTablea2.AddCell("Produit")
                MonTablea2.AddCell("Qte")
                MonTablea2.AddCell("Prix-vente")
                MonTablea2.AddCell("Prix-achat")
                MonTablea2.AddCell("Valeur-stock")
                MonDocument.Add(MonTablea2)
                ' Same date filtering as the additions section, but this loop keeps only rows
                ' whose Mode is "Retrait".
                For Each dr As DataRow In Gestionnaire.MonDataSet3.Tables("ajout").Rows
                    Dim datet As Date = dr.Item("Date")
                    If (Gestionnaire.JourText.Text <> "" And Gestionnaire.JourText.Text <> " ") Then
                        ' Day-mode test for withdrawals. It applies the same numeric conversion of
                        ' the three text fields as the additions section.
                        If datet.Day = Gestionnaire.JourText.Text And datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text And dr.Item("Mode") = "Retrait" Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(6)
                            OneCell.Colspan = 6
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("PV"))
                            MonTable2.AddCell(dr.Item("Prix"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)
                        End If
                    Else
                        If datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text And dr.Item("Mode") = "Retrait" Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(6)
                            OneCell.Colspan = 6
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("PV"))
                            MonTable2.AddCell(dr.Item("Prix"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)

                        End If
                    End If
                Next
                para.SpacingBefore = 5
                MonDocument.Add(para)

                'Tableau de modification des prix - début
                phrase = New iTextSharp.text.Phrase("            Tableau de modifications des prix")
                MonDocument.Add(phrase)

                Dim MonTablea1 As New iTextSharp.text.pdf.PdfPTable(6)
                OneCell.Colspan = 6
                MonTablea1.AddCell("Date")
                MonTablea1.AddCell("Produit")
                MonTablea1.AddCell("Qte")
                MonTablea1.AddCell("Prix-vente")
                MonTablea1.AddCell("Prix-achat")
                MonTablea1.AddCell("Valeur-stock")
                MonDocument.Add(MonTablea1)
                ' This loop keeps only rows whose Mode is exactly "-". They are listed under the
                ' price changes heading.
                For Each dr As DataRow In Gestionnaire.MonDataSet3.Tables("ajout").Rows
                    Dim datet As Date = dr.Item("Date")
                    If (Gestionnaire.JourText.Text <> "" And Gestionnaire.JourText.Text <> " ") Then
                        If datet.Day = Gestionnaire.JourText.Text And datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text And dr.Item("Mode") = "-" Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(6)
                            OneCell.Colspan = 6
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("PV"))
                            MonTable2.AddCell(dr.Item("Prix"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)
                        End If
                    Else
                        If datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text And dr.Item("Mode") = "-" Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(6)
                            OneCell.Colspan = 6
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("PV"))
                            MonTable2.AddCell(dr.Item("Prix"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)

                        End If
                    End If
                Next
                para.SpacingBefore = 5
                MonDocument.Add(para)

                'Tableau de Suppression - début
                phrase = New iTextSharp.text.Phrase("            Tableau de Suppression")
                MonDocument.Add(phrase)

                Dim MonTablea3 As New iTextSharp.text.pdf.PdfPTable(6)
                OneCell.Colspan = 6
                MonTablea3.AddCell("Date")
                MonTablea3.AddCell("Produit")
                MonTablea3.AddCell("Qte")
                MonTablea3.AddCell("Prix-vente")
                MonTablea3.AddCell("Prix-achat")
                MonTablea3.AddCell("Valeur-stock")
                MonDocument.Add(MonTablea3)
                ' This loop keeps only rows whose Mode is "Suppression", with the same day or
                ' month filtering as the sections above.
                For Each dr As DataRow In Gestionnaire.MonDataSet3.Tables("ajout").Rows
                    Dim datet As Date = dr.Item("Date")
                    If (Gestionnaire.JourText.Text <> "" And Gestionnaire.JourText.Text <> " ") Then
                        If datet.Day = Gestionnaire.JourText.Text And datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text And dr.Item("Mode") = "Suppression" Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(6)
                            OneCell.Colspan = 6
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("PV"))
                            MonTable2.AddCell(dr.Item("Prix"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)
                        End If
                    Else
                        If datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text And dr.Item("Mode") = "Suppression" Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(6)
                            OneCell.Colspan = 6
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("PV"))
                            MonTable2.AddCell(dr.Item("Prix"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)

                        End If
                    End If
                Next
                para.SpacingBefore = 5
                MonDocument.Add(para)

                'Tableau des Annulation de vente - début
                phrase = New iTextSharp.text.Phrase("            Tableau d'annulation de vente")
                MonDocument.Add(phrase)

                ' The cancellation table has four columns. The sale and purchase prices are not
                ' printed here but are summed into benefice2 and somme2 instead.
                Dim MonTablea4 As New iTextSharp.text.pdf.PdfPTable(4)
                OneCell.Colspan = 4
                MonTablea4.AddCell("Date")
                MonTablea4.AddCell("Produit")
                MonTablea4.AddCell("Qte")
                MonTablea4.AddCell("Valeur-stock")
                MonDocument.Add(MonTablea4)
                ' Cancellations are read from the same "ajout" table as the stock sections, not
                ' from the sales table.
                For Each dr As DataRow In Gestionnaire.MonDataSet3.Tables("ajout").Rows
                    Dim datet As Date = dr.Item("Date")
                    If (Gestionnaire.JourText.Text <> "" And Gestionnaire.JourText.Text <> " ") Then
                        If datet.Day = Gestionnaire.JourText.Text And datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text And dr.Item("Mode") = "Annulé" Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(4)
                            OneCell.Colspan = 4
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)
                            ' Example: two matching cancelled rows with Prix 100 and 50 raise
                            ' somme2 by 150. PV is summed into benefice2 the same way.
                            somme2 += dr.Item("Prix")
                            benefice2 += dr.Item("PV")
                        End If
                    Else
                        If datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text And dr.Item("Mode") = "Annulé" Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(4)
                            OneCell.Colspan = 4
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)
                            ' Month-mode counterpart of the sums above. Each listed cancelled row
                            ' adds its Prix and PV to the same two fields.
                            somme2 += dr.Item("Prix")
                            benefice2 += dr.Item("PV")
                        End If
                    End If
                Next

                'Tableau de Ventes - début
                phrase = New iTextSharp.text.Phrase("    Tableau de vente des produits du : " & Gestionnaire.JourText.Text & "/" & Gestionnaire.Mois.Text & "/" & Gestionnaire.Anne.Text)
                para.SpacingBefore = 20
                MonDocument.Add(para)

                MonDocument.Add(phrase)
                Dim MonTable As New iTextSharp.text.pdf.PdfPTable(5)
                OneCell.Colspan = 5
                MonTable.AddCell("Date")
                MonTable.AddCell("Produit")
                MonTable.AddCell("Qte")
                MonTable.AddCell("Prix-vente")
                MonTable.AddCell("Montant-vente")
                MonDocument.Add(MonTable)
                ' Sales come from the "vend" table and have no Mode filter. Only the day or month
                ' test decides which rows are listed and added to the totals.
                For Each dr As DataRow In Gestionnaire.MonDataSet3.Tables("vend").Rows
                    Dim datet As Date = dr.Item("Date")

                    If (Gestionnaire.JourText.Text <> "" And Gestionnaire.JourText.Text <> " ") Then
                        If datet.Day = Gestionnaire.JourText.Text And datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(5)
                            OneCell.Colspan = 5
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("Prix"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)
                            ' Example: two listed sales with Total 200 and 300 leave somme at 500
                            ' and print "Somme totale des ventes : 500". Their Benef values are
                            ' summed into benefice the same way.
                            somme += dr.Item("Total")
                            benefice += dr.Item("Benef")
                        End If
                    Else
                        If datet.Month = Gestionnaire.Mois.Text And datet.Year = Gestionnaire.Anne.Text Then
                            Dim MonTable2 As New iTextSharp.text.pdf.PdfPTable(5)
                            OneCell.Colspan = 5
                            MonTable2.AddCell(datet.Day & "/" & datet.Month & "/" & datet.Year)
                            MonTable2.AddCell(dr.Item("Produit"))
                            MonTable2.AddCell(dr.Item("Qte"))
                            MonTable2.AddCell(dr.Item("Prix"))
                            MonTable2.AddCell(dr.Item("Total"))
                            MonDocument.Add(MonTable2)
                            ' Month-mode sums. Every sale in the chosen month and year contributes
                            ' its Total and Benef.
                            somme += dr.Item("Total")
                            benefice += dr.Item("Benef")
                        End If
                    End If
                Next
                para.SpacingBefore = 10
                MonDocument.Add(para)
                ' Because the sales totals are reset at the end of every call, these printed
                ' values cover only the sales listed in this report.
                phrase = New iTextSharp.text.Phrase("Somme totale des ventes : " & somme)
                MonDocument.Add(phrase)
                MonDocument.Add(para)
                phrase = New iTextSharp.text.Phrase("Bénéfice total fait : " & benefice)
                MonDocument.Add(phrase)
                para.SpacingBefore = 10
                MonDocument.Add(para)


                'Fin Tableau de Ventes
                font = iTextSharp.text.FontFactory.GetFont("Comic Sans MS", 12, iTextSharp.text.Font.BOLDITALIC)
                ' Closing line of the body, printed in a 12-point bold italic font, followed by
                ' the reset of the sales totals.
                phrase = New iTextSharp.text.Phrase("Nom et signtature du demandeur.", font)
                MonDocument.Add(phrase)
                ' The totals are reset here, or in the Catch when the report fails, so that the
                ' next call starts from zero.
                somme = 0
                benefice = 0

            Catch ex As Exception
                ' Any failure, including a locked file, missing data or bad date text, is reported
                ' here. The file is released, and the unfinished document is neither closed nor opened.
                MsgBox("Erreur sur le fichier Pdf. " & ex.Message)
                somme = 0
                benefice = 0
                ' Flux is Nothing when the FileStream constructor itself failed, for example when
                ' the chosen folder cannot be written. The check stops a second exception inside
                ' the Catch.
                If Flux IsNot Nothing Then Flux.Close()
                ' Returning here skips both Close and Process.Start, so a failed report is never
                ' opened.
                Return
            End Try
            ' Closing the document writes out the finished PDF. Only after this is the file
            ' complete enough to be opened below.
            MonDocument.Close()
            ' Process.Start opens the file with the program Windows associates with .pdf.
            Process.Start(NomFichier) ' Ouverture du fichier pdf.
        End If
    End Sub


End Module
