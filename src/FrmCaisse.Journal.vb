Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports System.Data.SqlClient
Partial Public Class FrmCaisse
    Inherits System.Windows.Forms.Form

    ' AJOUTÉ : Variables pour l'impression


    Private Sub PrintDocument_PrintPage(sender As Object, e As Printing.PrintPageEventArgs)
        UnitesImpression(e.Graphics) ' texte imprimé sous Mono
        ' -----------------------------------------------------------
        ' CORRECTION DU STYLE : Adaptation des couleurs et bordures de l'Ordonnance
        ' pour obtenir un style professionnel, compact, mais très lisible.
        ' -----------------------------------------------------------

        Dim G = e.Graphics

        ' Définition des polices (Style Ordonnance, taille moyenne)
        Dim FontTitle As New Font("Arial", 14, FontStyle.Bold)
        Dim FontHeader As New Font("Arial", 10, FontStyle.Bold)
        Dim FontCell As New Font("Arial", 9, FontStyle.Regular)
        Dim FontInfo As New Font("Arial", 10, FontStyle.Bold)
        Dim FontTotal As New Font("Arial", 9, FontStyle.Bold) ' Police pour les totaux
        Dim FontGrandTotal As New Font("Arial", 11, FontStyle.Bold) ' Plus grand pour le total général
        Dim FontFooter As New Font("Arial", 8, FontStyle.Italic)

        ' Marges et positions
        Dim marginLeft As Single = 40
        ' With the default print units (hundredths of an inch), an A4 page is 827 wide, so the
        ' margins sit at 40 and 787 and contentWidth is 747.
        Dim marginRight As Single = e.PageBounds.Width - 40
        Dim contentWidth As Single = marginRight - marginLeft
        Dim currentY As Single = 40

        ' Formats de texte (Pour l'alignement des montants)
        Dim formatFar As New StringFormat With {.Alignment = StringAlignment.Far} ' Alignement à droite
        Dim formatCenter As New StringFormat With {.Alignment = StringAlignment.Center} ' Alignement au centre

        ' En-tête
        G.DrawString("JOURNAL DE CAISSE", FontTitle, Brushes.Black, New RectangleF(marginLeft, currentY, contentWidth, 30), formatCenter)
        currentY += 40

        ' Informations de la date et de l'agent
        G.DrawString("Date : " & dateCaissePrint.ToString("dd/MM/yyyy"), FontInfo, Brushes.Black, marginLeft, currentY)
        If Trim(agentPrint) <> "" Then
            G.DrawString("Agent : " & agentPrint, FontInfo, Brushes.Black, marginLeft, currentY + 18)
            currentY += 35
        Else
            currentY += 20
        End If

        currentY += 10 ' Espace avant le tableau

        ' --- Dessin de l'en-tête du tableau (Style avec lignes de délimitation) ---
        ' Définition des positions X pour les colonnes
        Dim colW_Patient As Single = 190
        Dim colW_Soin As Single = 90
        Dim colW_Heure As Single = 65

        Dim xPatient As Single = marginLeft
        Dim xSoin As Single = xPatient + colW_Patient
        Dim xHeure As Single = marginRight - colW_Heure
        ' On A4, xHeure = 787 - 65 = 722 and xMontant = 722 - 90 - 15 = 617. The treatment column
        ' therefore runs from 230 to 617.
        Dim xMontant As Single = xHeure - colW_Soin - 15 ' Espace de marge de 15px
        Dim rowHeight As Single = 22 ' Hauteur compacte

        ' Dessiner l'en-tête
        DrawNativeTableHeader(G, FontHeader, currentY, marginLeft, marginRight,
                              xPatient, xSoin, xMontant, colW_Soin, xHeure, colW_Heure)

        currentY += rowHeight

        ' --- Boucle de dessin des données (Style avec Médecin Subtotal) ---
        While currentPrintingRowIndex < dtJournalToPrint.Rows.Count

            ' Vérifier si le contenu principal touche le pied de page
            ' Espace critique pour le pied de page + totaux (190 unités)
            If currentY > e.PageBounds.Height - 190 Then

                ' Gérer le pied de page de la page actuelle avant de passer à la suivante
                DrawFooterInfo(G, FontFooter, marginLeft, marginRight, e.PageBounds.Height)

                ' The loop returns before the row index advances, so this same row is drawn first
                ' on the next page. The title, header and column layout are drawn again on every
                ' call.
                DisposeAll(FontTitle, FontHeader, FontCell, FontInfo, FontTotal, FontGrandTotal, FontFooter, formatFar, formatCenter)
                e.HasMorePages = True
                Return
            End If

            Dim dr As DataRow = dtJournalToPrint.Rows(currentPrintingRowIndex)

            ' Subtotals close only when this key changes, so rows must arrive sorted by doctor. A
            ' doctor whose rows are split by another doctor gets two headings and two subtotals.
            ' Null doctors are grouped under "Non Spécifié".
            Dim currentMedKey As String = If(IsDBNull(dr("med")), "Non Spécifié", dr("med").ToString())

            ' --- GESTION DU SOUS-TOTAL DU MÉDECIN ---
            If currentMedKey <> lastMedPrinted Then

                ' 1. Dessiner le Sous-total pour le médecin précédent
                If currentPrintingRowIndex > 0 AndAlso lastMedPrinted <> "" Then

                    ' Fond gris clair pour le sous-total
                    G.FillRectangle(Brushes.LightGray, marginLeft, currentY, contentWidth, 20)
                    G.DrawString("Sous-total (" & lastMedPrinted & ") :", FontTotal, Brushes.Black, marginLeft + 5, currentY + 2)
                    ' Alignement à droite pour le montant du sous-total
                    G.DrawString(Format(subTotalMed, "#,##0"), FontTotal, Brushes.Black, New RectangleF(xMontant, currentY + 2, colW_Soin, rowHeight), formatFar)

                    currentY += 25
                    subTotalMed = 0 ' Réinitialisation du sous-total
                End If

                ' 2. Dessiner le nouveau titre du médecin (en gras bleu, avec ligne de couleur)
                G.DrawString("Médecin : " & currentMedKey, FontHeader, Brushes.Navy, marginLeft, currentY)
                G.DrawLine(Pens.Navy, marginLeft, currentY + 16, marginRight, currentY + 16) ' Ligne sous le titre du médecin
                currentY += 22

                ' lastMedPrinted survives between pages, so a doctor whose rows run onto a new
                ' page gets no repeated heading there.
                lastMedPrinted = currentMedKey
            End If
            ' --- FIN GESTION DU SOUS-TOTAL ---


            ' Extraction des données de la ligne courante
            Dim P As String = If(IsDBNull(dr("patient")), "", dr("patient").ToString())
            Dim S As String = If(IsDBNull(dr("trt")), "", dr("trt").ToString())

            ' Conversion pour s'assurer du type Decimal pour la somme
            Dim M As Decimal = If(IsDBNull(dr("vers")), 0D, Convert.ToDecimal(dr("vers")))

            Dim Hv As String = If(IsDBNull(dr("hvers")), "", dr("hvers").ToString())

            ' Ajout du montant IMMEDIATEMENT au sous-total du médecin
            subTotalMed += M

            ' --- DESSIN DE LA LIGNE DE DONNÉES ---

            ' Utilisation d'alignement à droite pour les montants et l'heure (xHeure)
            G.DrawString(CutText(P, 30), FontCell, Brushes.Black, xPatient, currentY)
            G.DrawString(CutText(S, 55), FontCell, Brushes.Black, xSoin, currentY)
            ' "#,##0" drops decimals with rounding, for example 1234.5 prints as 1,235. The group
            ' separator follows the current culture.
            G.DrawString(Format(M, "#,##0"), FontCell, Brushes.Black, New RectangleF(xMontant, currentY, colW_Soin, rowHeight), formatFar)
            G.DrawString(Hv, FontCell, Brushes.Black, New RectangleF(xHeure, currentY, colW_Heure, rowHeight), formatFar)

            ' Ligne de séparation légère (facultative, style tableau avec bordures discrètes)
            G.DrawLine(Pens.LightGray, marginLeft, currentY + 18, marginRight, currentY + 18)

            currentY += rowHeight
            currentPrintingRowIndex += 1
        End While
        ' --- Fin de la boucle de données ---

        ' Si le dernier sous-total et les totaux ne tiennent plus au-dessus du pied de page, ils passent à la page suivante
        If currentY > e.PageBounds.Height - 190 Then
            DrawFooterInfo(G, FontFooter, marginLeft, marginRight, e.PageBounds.Height)
            DisposeAll(FontTitle, FontHeader, FontCell, FontInfo, FontTotal, FontGrandTotal, FontFooter, formatFar, formatCenter)
            e.HasMorePages = True
            Return
        End If

        ' --- Dessin du Sous-total du DERNIER médecin avant les totaux généraux ---
        If lastMedPrinted <> "" Then
            ' Earlier pages leave through the Return inside the loop, so the last doctor's
            ' subtotal and the totals below are drawn only on the final page.
            G.FillRectangle(Brushes.LightGray, marginLeft, currentY, contentWidth, 20)
            G.DrawString("Sous-total (" & lastMedPrinted & ") :", FontTotal, Brushes.Black, marginLeft + 5, currentY + 2)
            G.DrawString(Format(subTotalMed, "#,##0"), FontTotal, Brushes.Black, New RectangleF(xMontant, currentY + 2, colW_Soin, rowHeight), formatFar)
            currentY += 30
        End If

        ' --- SECTION DES TOTAUX GÉNÉRAUX ---
        G.DrawLine(Pens.Black, marginLeft, currentY, marginRight, currentY) ' Ligne de séparation
        currentY += 15

        ' Placement des étiquettes et des montants pour les totaux
        Dim totalLabelX As Single = marginRight - 240 ' Position X pour l'étiquette
        ' The label starts at marginRight - 240. The value box runs from marginRight - 140 to
        ' marginRight, so right-aligned amounts end at the right margin.
        Dim totalValueX As Single = totalLabelX + 100 ' Position X pour le montant (alignement à droite)
        Dim totalColW As Single = 140 ' Largeur du montant

        G.DrawString("ESPÈCES :", FontInfo, Brushes.Black, totalLabelX, currentY)
        ' The totals come from fields filled before printing, not from the rows drawn above, so
        ' they need not equal the sum of the subtotals.
        G.DrawString(Format(totalEspPrint, "#,##0"), FontInfo, Brushes.Black, New RectangleF(totalValueX, currentY, totalColW, 20), formatFar)
        currentY += 20

        G.DrawString("CIB :", FontInfo, Brushes.Black, totalLabelX, currentY)
        G.DrawString(Format(totalCibPrint, "#,##0"), FontInfo, Brushes.Black, New RectangleF(totalValueX, currentY, totalColW, 20), formatFar)
        currentY += 20

        G.DrawString("CHÈQUE :", FontInfo, Brushes.Black, totalLabelX, currentY)
        G.DrawString(Format(totalChqPrint, "#,##0"), FontInfo, Brushes.Black, New RectangleF(totalValueX, currentY, totalColW, 20), formatFar)
        currentY += 25

        G.DrawLine(Pens.Black, totalLabelX, currentY, marginRight, currentY) ' Ligne de séparation
        currentY += 12

        ' TOTAL GÉNÉRAL : Mise en évidence (Police plus grande, gras, toujours à droite)
        G.DrawString("TOTAL GÉNÉRAL :", FontGrandTotal, Brushes.Black, totalLabelX, currentY)
        G.DrawString(Format(totalGenPrint, "#,##0"), FontGrandTotal, Brushes.Black, New RectangleF(totalValueX, currentY, totalColW, 25), formatFar)

        ' --- Pied de page de la DERNIÈRE page (pas de HasMorePages = True) ---
        ' Le pied de page des pages précédentes a déjà été dessiné dans la boucle (si besoin)
        ' Ici, on va directement au pied de page final.
        DrawFooterInfo(G, FontFooter, marginLeft, marginRight, e.PageBounds.Height)

        ' Réinitialisation pour une nouvelle impression
        currentPrintingRowIndex = 0
        ' Resetting here lets the next print of this document start again at row 0 with no doctor
        ' pending. The payment totals are not reset here.
        subTotalMed = 0
        lastMedPrinted = ""
        DisposeAll(FontTitle, FontHeader, FontCell, FontInfo, FontTotal, FontGrandTotal, FontFooter, formatFar, formatCenter)
        e.HasMorePages = False
    End Sub
    Private Sub DisposeAll(ParamArray items() As IDisposable)
        For Each item As IDisposable In items
            item.Dispose()
        Next
    End Sub
    Private Sub DrawFooterInfo(g As Graphics, fontFooter As Font, marginLeft As Single, marginRight As Single, pageHeight As Single)

        ' On A4 (height 1169) the footer text sits at 1134, with its rule 5 units above.
        Dim footerY As Single = pageHeight - 35

        ' 1. Utiliser StringFormat.Far pour aligner l'heure vers la marge droite (marginRight)
        Dim formatInfoBottom As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim footerBrush As Brush = Brushes.DimGray

        ' Ligne de séparation
        g.DrawLine(Pens.LightGray, marginLeft, footerY - 5, marginRight, footerY - 5)

        ' 2. Récupération de l'utilisateur et de l'heure
        Dim currentUserName As String = Environment.UserName
        ' The time is read on every page, so the pages of one print job can show different
        ' seconds.
        Dim currentPrintTime As String = DateTime.Now.ToString("dd/MM/yyyy 'à' HH:mm:ss")

        ' Utilisateur imprimant (Aligné à gauche)
        g.DrawString("Imprimé par : " & PublicVar.UserName, fontFooter, footerBrush, marginLeft, footerY)

        ' Date et Heure d'impression (Aligné à droite)
        g.DrawString("Date d'impression : " & currentPrintTime, fontFooter, footerBrush, New RectangleF(marginLeft, footerY, marginRight - marginLeft, 15), formatInfoBottom)
    End Sub
    Private Sub DrawNativeTableHeader(
        g As Graphics,
        fontHeader As Font,
        y As Single,
        marginLeft As Single,
        marginRight As Single,
        xPatient As Single, xSoin As Single, xMontant As Single, widthMontant As Single, xHeure As Single, widthHeure As Single) ' Nouveaux paramètres X et largeur

        ' Formatage pour aligner les en-têtes de montant et heure à droite
        Dim formatFar As New StringFormat With {.Alignment = StringAlignment.Far}

        ' En-tête Patient (Left)
        g.DrawString("PATIENT", fontHeader, Brushes.Black, xPatient, y)

        ' En-tête Soins (Left)
        g.DrawString("SOINS", fontHeader, Brushes.Black, xSoin, y)

        ' En-tête Montant (Right Aligned)
        g.DrawString("MONTANT", fontHeader, Brushes.Black, New RectangleF(xMontant, y, widthMontant, 20), formatFar)

        ' En-tête Heure (Right Aligned)
        ' Utiliser la position X calculée plus tôt pour l'alignement
        g.DrawString("HEURE", fontHeader, Brushes.Black, New RectangleF(xHeure, y, widthHeure, 20), formatFar)

        ' Ligne de séparation (ajoutée pour éviter le chevauchement)
        g.DrawLine(Pens.Black, marginLeft, y + 18, marginRight, y + 18)
    End Sub

    ' --- Fonction CutText ---
    Private Function CutText(ByVal Txt As String, ByVal MaxLength As Integer) As String
        If String.IsNullOrEmpty(Txt) Then
            Return ""
        ElseIf Txt.Length <= MaxLength Then
            Return Txt
        Else
            ' The result never exceeds MaxLength. For example, with MaxLength 30 a 40-character
            ' name becomes its first 27 characters plus "...". MaxLength must be at least 3.
            Return Txt.Substring(0, MaxLength - 3) & "..."
        End If
    End Function
    Private Sub MenujournalR_Click(sender As Object, e As EventArgs) Handles MenujournalR.Click
        Dim PrintDate As Date = TxtCaisse1.Value.ToString(FDT)

        ' Only payments with del=0 for the chosen day and agent are counted. Rows are grouped per
        ' day, type, treatment and doctor, with the number of treatments and the sum of payments.
        SSQL = "SELECT  format(dbo.Soins.dates,'dd/MM/yyy'), dbo.Soins.med, dbo.Soins.typess, dbo.Soins.trt, COUNT(dbo.Soins.trt) AS QteTrt, SUM(dbo.Vers.vers) AS TotalVers, vers.agent
                    FROM   dbo.Soins INNER JOIN  dbo.Vers ON dbo.Soins.num = dbo.Vers.numsoins
                    Where vers.datev =@datev And vers.agent =@agent And vers.del=0
                    Group by format(dbo.Soins.dates,'dd/MM/yyy'), dbo.Soins.typess, dbo.Soins.trt, dbo.Soins.med,vers.agent"

        ' On utilise une autre table qui ne sera pas liée à la grille pour l'impression
        Dim dtToPrint As New DataTable

        Using Conn As New SqlConnection(DataSRC)
            Using adapter As New SqlDataAdapter(SSQL, Conn)
                adapter.SelectCommand.Parameters.AddWithValue("@datev", PrintDate.ToString(FDT))
                adapter.SelectCommand.Parameters.AddWithValue("@agent", TxtCaisse3.Text)
                adapter.Fill(dtToPrint)
            End Using
        End Using

        ' An empty result shows a message and prints nothing.
        If dtToPrint.Rows.Count = 0 Then
            MsgBox("Aucune donnée trouvée pour cette date et cet agent.", MsgBoxStyle.Exclamation)
            Return
        End If

        ' The printer receives the date as the input's display text, not as a Date value.
        Dim reportPrinter As New JournalReportPrinter(dtToPrint, TxtCaisse1.Text, TxtCaisse3.Text, A4Printer)
        reportPrinter.Print()

    End Sub

    Private Sub TxtCaisse3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TxtCaisse3.SelectedIndexChanged

    End Sub

    Private Sub ChkDel_CheckedChanged(sender As Object, e As EventArgs)

    End Sub


    Private Sub MenuCaisseCancelVers_Click(sender As Object, e As EventArgs) Handles MenuCaisseCancelVers.Click
        Dim i, Row As Integer
        Dim Path, TxtLine As String
        ' Only user types 1, 3 and 12 may cancel a payment.
        If (UserType = 1 Or UserType = 3 Or UserType = 12) Then


            If MsgBox("Voulez vous annuler ce paiement ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical) <> MsgBoxResult.No Then

                Row = Me.FlexCaisse.Row

                ' The payment row is kept with its amount set to 0 rather than removed. The key
                ' comes from grid column 0 (Soins.num).
                SSQL = "Update vers set vers=0 where vers.num = @num"
                Using Conn As New SqlConnection(DataSRC)
                    Using Comm As New SqlCommand(SSQL, Conn)
                        Comm.Parameters.AddWithValue("@num", FlexCaisse.TextMatrix(Row, 0))
                        Conn.Open()
                        Comm.ExecuteNonQuery()
                    End Using
                End Using

                Path = "\\" & ServerName & "\Fennedex\deleted\CancelCst.txt"
                ' The line reads "date*user*" and then "*" before each visible column, so a double
                ' "**" separates the user from the first column value.
                TxtLine = Date.Now & "*" & UserName & "*"

                For i = 0 To FlexCaisse.Cols - 1
                    If FlexCaisse.ColHidden(i) = False Then
                        TxtLine = TxtLine & "*" & FlexCaisse.TextMatrix(Row, i).ToString
                    End If
                Next i
                TxtLine = TxtLine & vbCrLf

                ' The database update has already run, so a failure to write this file leaves the
                ' payment at zero with no log line. Opening with append True creates the file if
                ' it does not exist.
                Dim File As New System.IO.StreamWriter(Path, True)
                File.Write(TxtLine)
                File.Close()

                LoadCaisse()

            End If
        End If
    End Sub

    Private Sub MenuCaisseCancelDel_Click(sender As Object, e As EventArgs)

    End Sub

    Private Function SoinEnATT()
        Dim Noms
        Noms = "Soins en attente :" & vbCrLf

        ' This counts today's unfinished waiting entries per doctor, one line per doctor as
        ' "doctor   count".
        SSQL = "select concat(med , '   ' ,  count(num)) from attente where done=0 and CONVERT(date, hin) = CONVERT(date, GETDATE())
                group by med "
        Conn(DataSRC, SSQL)

        While RD.Read
            Noms = Noms & RD(0) & vbCrLf
        End While
        Return Noms



    End Function
    Private Sub MenuModVers_Click(sender As Object, e As EventArgs) Handles MenuModVers.Click
        Dim N = Me.FlexCaisse.TextMatrix(FlexCaisse.Row, 0)
        Dim D = TxtCaisse1.Value
        Dim Ancien_Montant As String
        Dim New_Montant As String

        ' Column 0 holds the treatment number. A value of 0 or non-numeric text means there is no
        ' treatment row, so nothing is changed.
        If Val(N.ToString) = 0 Then Exit Sub


        Ancien_Montant = Me.FlexCaisse.TextMatrix(FlexCaisse.Row, 6)

        New_Montant = InputBox("Saisissez le montant du versement : ", "Modifier le versement", Ancien_Montant)

        ' InputBox returns "" on Cancel as well as on a cleared field, and both leave the amount
        ' unchanged.
        If New_Montant = "" Then Exit Sub


        ' The date condition limits the change to the row dated on the cash day being viewed.
        SSQL = "update Soins set vers=@vers, modif=@modif where soins.num=@num and dates=@dates"
        Using Conn As New SqlConnection(DataSRC)
            Using Comm As New SqlCommand(SSQL, Conn)
                Comm.Parameters.AddWithValue("@vers", New_Montant)
                Comm.Parameters.AddWithValue("@modif", "Vers par " & UserName)
                Comm.Parameters.AddWithValue("@num", N)
                Comm.Parameters.AddWithValue("@dates", D.ToString(FDT))
                Conn.Open()
                Comm.ExecuteNonQuery()
            End Using
        End Using
        LoadCaisse()
    End Sub

    Private Sub MenuModeDate_Click(sender As Object, e As EventArgs) Handles MenuModeDate.Click

        Try

            Dim N = Me.FlexCaisse.TextMatrix(FlexCaisse.Row, 0)
            Dim D = TxtCaisse1.Value
            Dim Ancien_Date As String
            Dim New_Date As Date

            If Val(N.ToString) = 0 Then Exit Sub

            Ancien_Date = D
            ' An empty or unreadable entry fails during conversion to Date on this line and ends
            ' in the Catch below with its message.
            New_Date = InputBox("Saisissez la date du versement : ", "Modifier la date", Ancien_Date)

            If Not IsDate(New_Date) Then
                MsgBox("Date non valide !")
                Exit Sub
            End If

            ' The row is found by its current date, so it must still carry the cash date selected
            ' in the form.
            SSQL = "update Soins set dates=@newdates, modif=@modif where soins.num=@num and dates=@dates"
            Using Conn As New SqlConnection(DataSRC)
                Using Comm As New SqlCommand(SSQL, Conn)
                    Comm.Parameters.AddWithValue("@newdates", New_Date.ToString(FDT))
                    Comm.Parameters.AddWithValue("@modif", "Date par " & UserName)
                    Comm.Parameters.AddWithValue("@num", N)
                    Comm.Parameters.AddWithValue("@dates", D.ToString(FDT))
                    Conn.Open()
                    Comm.ExecuteNonQuery()
                End Using
            End Using

            LoadCaisse()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub MenuModCout_Click(sender As Object, e As EventArgs) Handles MenuModCout.Click

        Dim n0 = Me.FlexCaisse.TextMatrix(FlexCaisse.Row, 12)
        Dim Ancien_Cout As String
        Dim New_Cout As String

        If Val(n0.ToString) = 0 Then Exit Sub

        ' Column 5 holds the current cost, offered as the default value.
        Ancien_Cout = Me.FlexCaisse.TextMatrix(FlexCaisse.Row, 5)

        New_Cout = InputBox("Saisissez le coût total : ", "Modifier le coût", Ancien_Cout)

        If New_Cout = "" Then Exit Sub


        ' This matches on num0, not num, so every treatment row sharing that num0 gets the new
        ' cost. That includes the follow-ups that ExistSuit finds through the same column.
        SSQL = "update Soins set cout=@cout, modif=@modif where soins.num0=@num0"
        Using Conn As New SqlConnection(DataSRC)
            Using Comm As New SqlCommand(SSQL, Conn)
                Comm.Parameters.AddWithValue("@cout", New_Cout)
                Comm.Parameters.AddWithValue("@modif", "cout par " & UserName)
                Comm.Parameters.AddWithValue("@num0", n0)
                Conn.Open()
                Comm.ExecuteNonQuery()
            End Using
        End Using
        LoadCaisse()
    End Sub

    Private Sub MenuCaisseDel_Click(sender As Object, e As EventArgs) Handles MenuCaisseDel.Click
        ' Only user type 1 passes this test.
        If Not UserType <> 1 Then

            Dim Rep As MsgBoxResult = MsgBox("Voulez vous supprimer cet enregistrement ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical)
            Dim Num = FlexCaisse.TextMatrix(FlexCaisse.Row, 0)

            ' The follow-up check runs after the question, so a "Yes" answer is still refused when
            ' follow-ups exist.
            If ExistSuit(Num) = True Then
                MsgBox("Ce soin contient un ou plusieurs suites de soins, impossible de supprimer ce soins sans supprimer les suites.",
                       MsgBoxStyle.Exclamation + MsgBoxStyle.ApplicationModal)
                Exit Sub
            End If

            If Rep <> MsgBoxResult.No Then

                Dim TemUser As String = UserName
                With Me.FlexCaisse


                    For i As Integer = 0 To .Cols - 1
                        ' Every column, hidden ones included, is appended after the user name,
                        ' separated by " | ".
                        TemUser = TemUser & " | " & .TextMatrix(.Row, i)
                    Next
                End With

                If Val(Num) = 0 Then Exit Sub
                Call SaveDeleted("Soin", TemUser)

                Dim D = TxtCaisse1.Value
                Dim P = FlexCaisse.TextMatrix(FlexCaisse.Row, 11)


                ' Deletion only sets del=1. The row must also match the patient in column 11 and
                ' the cash date shown.
                SSQL = "UPDATE SOINS set del=1 where num=@num And codep=@codep And dates=@dates"
                Using Conn As New SqlConnection(DataSRC)
                    Using Comm As New SqlCommand(SSQL, Conn)
                        Comm.Parameters.AddWithValue("@num", Num)
                        Comm.Parameters.AddWithValue("@codep", P)
                        Comm.Parameters.AddWithValue("@dates", D.ToString(FDT))
                        Conn.Open()
                        Comm.ExecuteNonQuery()
                    End Using
                End Using
                LoadCaisse()

            End If
        End If


    End Sub

    Private Function ExistSuit(ByVal N) As Boolean

        ExistSuit = False

        ' Follow-ups carry the parent's num in num0. The parent itself is excluded by num<>@num,
        ' and deleted follow-ups don't count, so deleting the follow-ups first lets the parent be
        ' deleted.
        SSQL = "Select * from soins where num0=@num And num<>@num And del=0"

        Using Conn As New SqlConnection(DataSRC)
            Using Comm As New SqlCommand(SSQL, Conn)
                Comm.Parameters.AddWithValue("@num", N)
                Conn.Open()
                Using Reader As SqlDataReader = Comm.ExecuteReader()
                    If Reader.HasRows = True Then ExistSuit = True
                End Using
            End Using
        End Using

    End Function


    Private Sub MenuV1_Click(sender As Object, e As EventArgs) Handles MenuV1.Click
        ' The three views behave as a single choice: exactly one of them stays checked before
        ' reloading.
        MenuV1.Checked = True
        MenuV2.Checked = False
        MenuV3.Checked = False
        LoadCaisse()
    End Sub

    Private Sub MenuV2_Click(sender As Object, e As EventArgs) Handles MenuV2.Click
        MenuV1.Checked = False
        MenuV2.Checked = True
        MenuV3.Checked = False
        LoadCaisse()
    End Sub

    Private Sub MenuV3_Click(sender As Object, e As EventArgs) Handles MenuV3.Click
        MenuV1.Checked = False
        MenuV2.Checked = False
        MenuV3.Checked = True
        LoadCaisse()

    End Sub

End Class
