' Maintains the care-type catalogue (ListSoin), the single-row Conv table, the supplier grid and a
' phonebook export, and imports a whole Access database into SQL Server. Grid clicks copy a row
' into the edit fields, the save and edit handlers write to SQL Server through short-lived
' connections, and FlexSoinRef then reloads the grid for the selected TabTypeS tab. Several
' methods share the SSQL field as a scratch query string, so each one sets SSQL before using it.
' For an import, NettoyerSql empties the target tables first, then the Import* routines run
' against one open SQL connection and one open OleDb connection.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class FrmConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After any edit, Conv is rewritten as exactly one row whose ST1 to ST10 come from grid row 1,
    ''' columns 0 to 9.
    ''' </summary>
    Private Sub FlexConv_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles FlexConv.AfterEdit
        ' Every existing Conv row is removed first, so the insert below leaves exactly one row.
        SSQL = "Delete from Conv"
        Using cnn As New SqlConnection(DataSRC)
            cnn.Open()
            Using cmd As New SqlCommand(SSQL, cnn)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        SSQL = "INSERT INTO Conv (ST1, ST2, ST3, ST4, ST5, ST6, ST7, ST8, ST9, ST10) " _
            & " VALUES (@ST1, @ST2, @ST3, @ST4, @ST5, @ST6, @ST7, @ST8, @ST9, @ST10)"

        Using cnn As New SqlConnection(DataSRC)
            cnn.Open()
            Using Cmd As New SqlCommand(SSQL, cnn)
                With FlexConv
                    For i As Integer = 0 To 9
                        ' Column i feeds parameter @ST(i+1), so column 0 maps to @ST1 and column 9
                        ' to @ST10. If turns a Nothing cell into an empty string, so each
                        ' parameter gets a value.
                        Cmd.Parameters.AddWithValue("@ST" & (i + 1), If(.get_TextMatrix(1, i), ""))
                    Next
                End With
                Cmd.ExecuteNonQuery()
            End Using
        End Using

        ' Reloads the grid for the current tab so it shows what was just stored.
        FlexSoinRef(TabTypeS.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Resets the care fields to the new-record state, with NumSoin at "0". Unlike VideChampSoins,
    ''' it leaves the type combo unchanged.
    ''' </summary>
    Private Sub CmdSoinAdd_Click(sender As Object, e As EventArgs)
        TxtS0.Text = ""
        TxtS2.Text = ""
        TxtS3.Text = "0"
        TxtS6.Text = "0"
        TxtS1.Checked = True
        NumSoin.Text = "0"
        TxtS4.Checked = False
    End Sub

    ''' <summary>
    ''' Replaces the contents of Conv with a single row of ten empty strings and then refreshes the
    ''' care grid.
    ''' </summary>
    Private Sub CorrectConv()
        SSQL = "Delete from Conv"
        Using cnn As New SqlConnection(DataSRC)
            cnn.Open()
            Using cmd As New SqlCommand(SSQL, cnn)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        With FlexConv
            ' Each of the ten values is concatenated from an empty literal, so the statement
            ' inserts '' into every ST column.
            SSQL = "INSERT INTO Conv (ST1, ST2, ST3, ST4, ST5, ST6, ST7, ST8, ST9, ST10) " _
                & " VALUES ('" & "" & "', '" & "" & "', '" & "" & _
                "', '" & "" & "', '" & "" & "', '" & "" & _
                "', '" & "" & "', '" & "" & "', '" & "" & _
                "', '" & "" & "')"
        End With

        Using cnn As New SqlConnection(DataSRC)
            cnn.Open()
            Using cmd As New SqlCommand(SSQL, cnn)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        FlexSoinRef(TabTypeS.SelectedIndex)
    End Sub

    Private Sub TxtSoinTarif_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtS3.KeyPress
        ' Lets backspace (code 8) and the digits '0' to '9' (codes 48 to 57) through. Any other
        ' key is swallowed, including minus signs and decimal separators, so typing yields only
        ' non-negative whole numbers.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the same digit-and-backspace filter as the tariff box.
    ''' </summary>
    Private Sub TxtSoinPrs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtS6.KeyPress
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the main form again and gives it focus while this form closes.
    ''' </summary>
    Private Sub FrmConfig_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        FrmMain.Show()
        FrmMain.Focus()
    End Sub

    ''' <summary>
    ''' Loads every Fournis row into FlexSTS, then hides columns 0, 4 and 5, sets the header
    ''' captions, sizes the columns and centres the header alignment. Any failure is reported in a
    ''' message box instead of being thrown.
    ''' </summary>
    Private Sub FlexLaboRef()

        Try
            With FlexSTS
                Dim Gridstyle As C1.Win.C1FlexGrid.CellStyle = .Styles.Add("NewStyle1")
                Gridstyle.ForeColor = Color.Red
                SSQL = "Select * from Fournis"
                ' ConnDT is called with SSQL just before the adapter is built over the shared CMD,
                ' so this call has to come first.
                ConnDT(DataSRC, SSQL)
                Dim DATA1 As New SqlDataAdapter(CMD)
                Dim data As New DataTable
                DATA1.Fill(data)
                .DataSource = data
                .set_ColHidden(0, True)
                .set_ColHidden(4, True)
                .set_ColHidden(5, True)

                .set_TextMatrix(0, 1, "Nom")
                .set_TextMatrix(0, 2, "Type")
                .set_TextMatrix(0, 3, "Adresse")
                .set_TextMatrix(0, 4, "Tél")

                ' Widths are fractions of the grid's width. For a grid 1000 pixels wide, column 1
                ' gets 400 and columns 2 to 4 get 200 each.
                .set_ColWidth(1, .Width * 0.4)
                .set_ColWidth(2, .Width * 0.2)
                .set_ColWidth(3, .Width * 0.2)
                .set_ColWidth(4, .Width * 0.2)

                ' Loops over every column, hidden ones included, so all header cells share the
                ' same alignment.
                For x = 0 To .Cols - 1
                    .set_FixedAlignment(x, C1.Win.C1FlexGrid.Classic.AlignmentSettings.flexAlignCenterBottom)
                Next

                .Row = 0
            End With

        Catch ex As Exception
            MsgBox("Erreur pendant le chargement des fournisseurs :" & vbCrLf & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub FlexLabo_Click(sender As Object, e As EventArgs) Handles FlexSTS.Click
        With FlexSTS
            ' Row 0 is the header, so the fields are filled only when a data row is selected.
            If .Row >= 1 Then
                TxtLaboNom.Text = .get_TextMatrix(.Row, 1)
                ' Column 2 holds the combo index as a number; the pharmacy's text categories read as 0.
                TxtLaboType.SelectedIndex = ValInt(.get_TextMatrix(.Row, 2))
                TxtLaboAdr.Text = .get_TextMatrix(.Row, 3)
                TxtLaboTel.Text = .get_TextMatrix(.Row, 4)
                TxtLaboMail.Text = .get_TextMatrix(.Row, 5)
                TxtLaboApp.Text = .get_TextMatrix(.Row, 6)
            End If
        End With
    End Sub

    Private Sub CmdUserAdd_Click(sender As Object, e As EventArgs) Handles CmdUserAdd.Click
        ClearUserInfo()
        FlexLogRef()
    End Sub

    Private Sub CmdSoindAdd_Click(sender As Object, e As EventArgs) Handles CmdSoindAdd.Click
        VideChampSoins()
    End Sub

    ''' <summary>
    ''' Clears the care edit fields for a new record and preselects the type that matches the
    ''' current tab.
    ''' </summary>
    Private Sub VideChampSoins()
        TxtS0.Text = ""
        TxtS2.Text = ""
        TxtS3.Text = "0"
        TxtS6.Text = "0"
        TxtS1.Checked = True
        NumSoin.Text = "0"
        TxtS4.Checked = False
        TxtS2.SelectedIndex = TabTypeS.SelectedIndex
    End Sub

    ''' <summary>
    ''' Validates the name and type, then inserts a new ListSoin row when NumSoin is "0" and
    ''' otherwise updates the row whose Num equals NumSoin.
    ''' </summary>
    Private Sub CmdSoinSave_Click(sender As Object, e As EventArgs) Handles CmdSoinSave.Click
        Dim inf As Integer
        Dim TS4 As Integer = 0

        ' The checkbox is stored as 0 or 1 in the flex column.
        If TxtS4.Checked = True Then
            TS4 = 1
        End If

        ' The type is saved as the combo's index, which is the same index FlexSoins_Click reads
        ' back from column 2.
        inf = TxtS2.SelectedIndex

        If Trim(TxtS0.Text) = "" Then
            MsgBox("Saisissez le nom du soin")
            TxtS0.Focus()
            Exit Sub
        Else

            If Trim(TxtS2.Text) = "" Then
                MsgBox("Sélectionnez le type du soin")
                TxtS2.Focus()
                Exit Sub
            Else
                ' With type index 2, TxtS4 checked and tariff "150", the text becomes VALUES
                ' (@soin, 2, 1, n), where n is ValInt of "150". The per column is written only by
                ' the UPDATE branch.
                If NumSoin.Text = "0" Then
                    SSQL = "INSERT INTO ListSoin (soin, types, flex, tarif0) VALUES (@soin, " _
                    & inf & ", " & TS4 & ", " & ValInt(TxtS3.Text) & ")"
                Else
                    SSQL = "UPDATE ListSoin SET soin=@soin, types=" & inf & ", per=@per, tarif0=" & ValInt(TxtS3.Text) & ", flex=" & TS4 & " WHERE Num=@Num"
                End If

                Using cnn As New SqlConnection(DataSRC)
                    cnn.Open()
                    Using Cmd As New SqlCommand(SSQL, cnn)
                        Cmd.Parameters.AddWithValue("@soin", TxtS0.Text)
                        ' @per and @Num are added only for the UPDATE, because the INSERT text has
                        ' no such placeholders.
                        If NumSoin.Text <> "0" Then
                            Cmd.Parameters.AddWithValue("@per", TxtS6.Text)
                            Cmd.Parameters.AddWithValue("@Num", NumSoin.Text)
                        End If
                        Cmd.ExecuteNonQuery()
                    End Using
                End Using

                ' Refreshes the grid and then clears the form, so the next save starts as an
                ' insert.
                FlexSoinRef(TabTypeS.SelectedIndex)
                VideChampSoins()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the supplier form to blank fields and the first supplier type.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles CmdNewFour.Click
        LblLabo.Text = "0"
        TxtLaboAdr.Text = ""
        TxtLaboApp.Text = ""
        TxtLaboMail.Text = ""
        TxtLaboNom.Text = ""
        TxtLaboTel.Text = ""
        TxtLaboType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Clears the form first, so a click outside the data rows leaves it in the new-record state. A
    ''' click on a data row then loads that row's values into the fields.
    ''' </summary>
    Private Sub FlexSoins_Click(sender As Object, e As EventArgs) Handles FlexSoins.Click
        TxtS0.Text = ""
        TxtS2.Text = ""
        TxtS3.Text = "0"
        TxtS6.Text = "0"
        TxtS1.Checked = True
        NumSoin.Text = "0"
        TxtS4.Checked = False
        With FlexSoins
            ' The header test uses the row under the mouse, while the values are read from the
            ' grid's current row.
            If .MouseRow >= 1 Then
                NumSoin.Text = .get_TextMatrix(.Row, 0)
                TxtS0.Text = .get_TextMatrix(.Row, 1)
                TxtS2.SelectedIndex = CInt(.get_TextMatrix(.Row, 2))
                TxtS3.Text = .get_TextMatrix(.Row, 6)
                TxtS6.Text = .get_TextMatrix(.Row, 4)
                ' Column 17 holding "1" ticks TxtS4, and column 5 equal to 0 unticks TxtS1.
                ' Otherwise they keep the defaults set above.
                If .get_TextMatrix(.Row, 17) = "1" Then
                    TxtS4.Checked = True
                End If

                If .get_TextMatrix(.Row, 5) = 0 Then
                    TxtS1.Checked = False
                End If

                ' Only on the tab at index 6 does clicking the last column pick a colour. The
                ' dialog opens on the back colour of column 3 in the clicked row.
                If TabTypeS.SelectedIndex = 6 Then
                    If .MouseCol = .Cols - 1 Then
                        Dim cd As New ColorDialog
                        cd.Color = .get_Cell(C1.Win.C1FlexGrid.Classic.CellPropertySettings.flexcpBackColor, .MouseRow, 3)

                        If cd.ShowDialog() = DialogResult.OK Then
                            .CellBackColor = cd.Color
                            ' The colour is stored as its 32-bit ARGB integer, and the record is
                            ' identified by the Num value in column 0.
                            SSQL = "Update ListSoin set color=" & cd.Color.ToArgb & " where num=@num"

                            Using cnn As New SqlConnection(DataSRC)
                                cnn.Open()
                                Using CMD As New SqlCommand(SSQL, cnn)
                                    CMD.Parameters.AddWithValue("@num", If(.get_TextMatrix(.Row, 0), ""))
                                    CMD.ExecuteNonQuery()
                                End Using
                            End Using
                        End If
                        ' The grid reloads whether or not the dialog was confirmed.
                        FlexSoinRef(TabTypeS.SelectedIndex)
                    Else
                        ' Any other column on this tab moves the selection back to the header row.
                        .Row = 0
                    End If
                End If


                ' On every other tab, columns after 6 become editable and the rest stay read-only.
                If TabTypeS.SelectedIndex <> 6 And .MouseRow > 0 Then
                    If .Col > 6 Then
                        .Editable = CType(-1, C1.Win.C1FlexGrid.Classic.EditableSettings)
                    Else
                        .Editable = C1.Win.C1FlexGrid.Classic.EditableSettings.flexEDNone
                    End If
                End If

            End If
        End With

    End Sub

    ''' <summary>
    ''' Switching tabs clears the form, sets the matching type and reloads the grid for that tab.
    ''' </summary>
    Private Sub TabTypeS_Click(sender As Object, e As EventArgs) Handles TabTypeS.Click
        VideChampSoins()
        TxtS2.SelectedIndex = TabTypeS.SelectedIndex
        FlexSoinRef(TabTypeS.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Writes every patient's name and phone number as a PhoneBook XML file to a fixed path on
    ''' drive C.
    ''' </summary>
    Private Sub CmdSendRep_Click(sender As Object, e As EventArgs) Handles CmdSendRep.Click
        SSQL = "Select Patient , tel from patient"
        ConnDT(DataSRC, SSQL)
        Dim DATA1 As New SqlDataAdapter(CMD)
        Dim data As New DataTable
        DATA1.Fill(data)

        Dim txt As String = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" _
            & Chr(34) & "UTF-8" & Chr(34) & "?>" & vbCrLf & "<PhoneBook>"

        For Each rw As DataRow In data.Rows
            txt = txt + vbCrLf & "<DirectoryEntry>"
            ' Escape replaces XML special characters, so a name "A & B" is written as "A &amp; B"
            ' and the file stays well-formed.
            txt = txt & vbCrLf & "<Name>" & System.Security.SecurityElement.Escape(rw("Patient").ToString()) & "</Name>"
            txt = txt & vbCrLf & "<Telephone>" & System.Security.SecurityElement.Escape(rw("tel").ToString()) & "</Telephone>"
            ' Mobile, Other and Group are left empty and Ring is always "Default", so each entry
            ' carries only a name and one number.
            txt = txt & vbCrLf & "<Mobile>" & "</Mobile>"
            txt = txt & vbCrLf & "<Other>" & "</Other>"
            txt = txt & vbCrLf & "<Ring>" & "Default" & "</Ring>"
            txt = txt & vbCrLf & "<Group>" & "</Group>"
            txt = txt & vbCrLf & "</DirectoryEntry>"
        Next

        txt = txt & vbCrLf & "</PhoneBook>"

        Dim sw As IO.StreamWriter
        ' The False argument opens the file for overwrite, so each export replaces whatever the
        ' file already holds.
        sw = My.Computer.FileSystem.OpenTextFileWriter("c:\Contact.xml", False)
        sw.WriteLine(txt)
        sw.Close()

    End Sub

    Private Sub DataCmdOpen_Click(sender As Object, e As EventArgs) Handles DataCmdOpen.Click
        ' Configuration du dialogue open-file
        Dim fopen As New OpenFileDialog()
        fopen.Title = "Ouvrir base de données RENDAVAN4"
        fopen.InitialDirectory = "C:\"
        fopen.Filter = "Access 2002 (*.mdb)|*.mdb|Access 2007 (*.accdb)|*.accdb"
        ' FilterIndex is 1-based, so 2 preselects the Access 2007 (*.accdb) filter.
        fopen.FilterIndex = 2
        fopen.RestoreDirectory = True
        If fopen.ShowDialog() = DialogResult.OK Then
            DataTxt1.Text = fopen.FileName
        End If
    End Sub

    ''' <summary>
    ''' Runs the full import. It checks the chosen file, picks an OleDb provider from its extension,
    ''' opens both databases, clears SQL Server, imports the tables in a fixed sequence and then
    ''' finishes with MiseAJourFinale.
    ''' </summary>
    Private Sub ImporterTout()
        Dim fic As String = ""
        ' Invoke runs the delegate on the form's UI thread, which is how this method reads and
        ' updates controls.
        Invoke(Sub()
                   fic = DataTxt1.Text

               End Sub)
        If Not System.IO.File.Exists(fic) Then
            Invoke(Sub()
                       MessageBox.Show("Le fichier spécifié est introuvable." & vbCrLf & vbCrLf & _
                            "Vérifiez le chemin et réessayez.", "Fichier introuvable", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                   End Sub)
            Return
        End If
        ' The extension is lower-cased, so "BASE.MDB" is also accepted.
        Dim extension As String = System.IO.Path.GetExtension(fic).ToLower()
        Dim connStr As String = ""

        ' .mdb files use the Jet 4.0 provider and .accdb files use ACE 12.0. Any other extension
        ' stops the import before either database is touched.
        If extension = ".mdb" Then
            connStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & fic & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ElseIf extension = ".accdb" Then
            connStr = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & fic & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Else
            Invoke(Sub()
                       MessageBox.Show("Format de base Access non supporté.", "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                   End Sub)
            Return
        End If

        ' Connexions globales à la base d'importation
        Using cnSql As New SqlConnection(DataSRC)
            Using cnOleDb As New OleDbConnection(connStr)
                ' Both connections open before NettoyerSql runs. If the Access file cannot be
                ' opened, the exception comes before any SQL Server data is deleted.
                cnSql.Open()
                cnOleDb.Open()

                ' 1. Nettoyage de la base SQL Server
                Invoke(Sub()
                           LblPrg.Text = "Nettoyage de la base SQL..."

                       End Sub)
                NettoyerSql(cnSql)
                ' If the column change fails, its error is shown but the import continues.
                Try

                    Using cnn2 As New SqlConnection(DataSRC)
                        cnn2.Open()

                        Dim sql1 As String = "ALTER TABLE soins ALTER COLUMN typess VARCHAR(50)"
                        Using cmd1 As New SqlCommand(sql1, cnn2)
                            cmd1.CommandTimeout = 0
                            cmd1.ExecuteNonQuery()
                        End Using

                    End Using
                Catch ex As Exception

                    MessageBox.Show("Erreur pendant la modification :" & vbCrLf & vbCrLf & ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                ' 2. Importer les données dans l'ordre logique
                'Importer Patients
                ImportPatients(cnOleDb, cnSql)

                'Importer Interventions
                ImportInterventions(cnOleDb, cnSql)

                'Importer ODF
                ImportODF(cnOleDb, cnSql)

                ' Importer Prothèses
                ImportProtheses(cnOleDb, cnSql)

                ' Importer ListSoins
                ImportListSoins(cnOleDb, cnSql)

                ' Importer Profils
                ImportProfils(cnOleDb, cnSql)

                ' Importer Planning
                ImportPlanning(cnOleDb, cnSql)

                ' 3. Mise à jour finale
                MiseAJourFinale(cnSql)

            End Using

        End Using

        ' Message final
        Invoke(Sub()
                   ' This runs only when every step above finished without throwing, because an
                   ' exception would leave the method first.
                   LblPrg.Text = "Importation terminée avec succès"
                   ProgressBar.Value = 100
               End Sub)
    End Sub

    ''' <summary>
    ''' Sends one batch that empties Patient, Soins, ListSoin, Profils and Planning, resets their
    ''' identity seeds, adds back one ADMIN profile so Profils is not left empty, and sets
    ''' Soins.Typess to VARCHAR(50).
    ''' </summary>
    Private Sub NettoyerSql(cn As SqlConnection)
        Dim sql As String = "
        DELETE FROM Patient;
        DELETE FROM Soins;
        DELETE FROM ListSoin;
        DELETE FROM Profils;
        DELETE FROM Planning;
        DBCC CHECKIDENT ('Patient', RESEED, 0);
        DBCC CHECKIDENT ('Soins', RESEED, 0);
        DBCC CHECKIDENT ('ListSoin', RESEED, 0);
        DBCC CHECKIDENT ('Profils', RESEED, 0);
        DBCC CHECKIDENT ('Planning', RESEED, 0);
        INSERT INTO Profils
        (nom, mdp, type, active)
        VALUES
        ('ADMIN','123',1,1);
        ALTER TABLE SOINS
        ALTER COLUMN Typess Varchar(50);"

        Using cmd As New SqlCommand(sql, cn)
            ' A timeout of 0 means no time limit, so a large delete is not cut off.
            cmd.CommandTimeout = 0
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
