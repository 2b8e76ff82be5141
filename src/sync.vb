Imports System.Net

''' <summary>
''' Fetches archives from an FTP folder, unpacks them locally and reloads a set of MySQL tables from
''' the CSV files they contain, showing progress in Label3. The button handlers form a chain by
''' calling one another. Button3 downloads every archive named in ListBox1 into import and then runs
''' Button1, which extracts them into import and then runs Button2, which empties and refills each
''' table from import/imp_&lt;suffix&gt;.csv. Button4 and Button5 do the same for a single foto.zip
''' extracted into foto, and also end in Button2. A step that fails stops the chain, and all paths
''' are relative to the process's current directory, with the work running on the UI thread.
''' </summary>
Public Class sync

    ''' <summary>
    ''' Downloads each file named in ListBox1 from the configured FTP folder into import\ under the
    ''' same name, then starts extraction. Any failure, such as a refused login, an unknown file or
    ''' a missing local import folder, lands in the catch, shows its message and skips extraction
    ''' and the database load; files already downloaded stay on disk.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Label3.Visible = True
        Label3.Text = "Attendere Prego......."

        ' DoEvents lets the label repaint before the blocking network calls start, since this work
        ' runs on the UI thread.
        Application.DoEvents()
        Me.Show()
        Try
            Label3.Text = "Collegamento Ftp in corso..."
            Application.DoEvents()

            Dim strUserName As String = Configurazione.CONFIG("16")
            Dim strPassword As String = Configurazione.CONFIG("17")
            Dim ftpstring As String = Configurazione.CONFIG("15") + "/" + Configurazione.CONFIG("18")
            ' One credential object is shared by every request in the loop.
            Dim myCredentials As New System.Net.NetworkCredential(strUserName, strPassword)

            ' Items are used as plain file names; an empty list downloads nothing but still
            ' reports success and runs extraction.
            For arr = 0 To ListBox1.Items.Count - 1
                Dim ftpPath As String = "ftp://" + ftpstring + "/" + ListBox1.Items(arr).ToString
                Dim myRequest As Net.WebRequest
                myRequest = Net.WebRequest.Create(New Uri(ftpPath))
                myRequest.Credentials = myCredentials
                myRequest.Method = WebRequestMethods.Ftp.DownloadFile
                ' GetResponse connects and sends the download command; a server error such as an
                ' unknown file raises here and ends the whole loop, leaving later items
                ' undownloaded.
                Dim response As WebResponse = CType(myRequest.GetResponse(), FtpWebResponse)

                Dim buffer(4095) As Byte 'Creo un buffer di 4kb
                Dim byteLetti As Integer

                Dim responseStream As IO.Stream = response.GetResponseStream()

                Dim localfile As String

                localfile = "import\" & ListBox1.Items(arr).ToString

                ' FileMode.Create truncates an existing local copy, so each run replaces the
                ' previous download.
                Dim fileStream As New IO.FileStream(localfile, IO.FileMode.Create)

                Do
                    Application.DoEvents()
                    Label3.Text = "Downloads File " & ListBox1.Items(arr).ToString & " in corso... "
                    ' Read returns up to 4096 bytes and returns 0 only at end of stream; the final
                    ' 0-byte write changes nothing and the loop condition then stops.
                    byteLetti = responseStream.Read(buffer, 0, buffer.Length)
                    fileStream.Write(buffer, 0, byteLetti)

                Loop While (byteLetti <> 0)
                'Chiudo lo stream
                responseStream.Close()
                ' Closing both streams before the next item releases the local file handle and the
                ' FTP data connection.
                fileStream.Flush()
                fileStream.Close()
                response.Close()

            Next


            Label3.Text = "Downloads Completato con SUCCESSO!!!"
            ' Extraction runs only after every listed file downloaded without an exception.
            Call Button1_Click(sender, e)

        Catch ex As Exception

            Label3.Text = "Downloads Completato con ERRORI!!!"
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens each archive named in ListBox1 from import\ and extracts its entries into that same
    ''' import folder, then starts the database load. On error only the label changes, no message is
    ''' shown and Button2 is not run.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try

            For arr = 0 To ListBox1.Items.Count - 1
                Application.DoEvents()
                Label3.Text = "Estazione File " & ListBox1.Items(arr).ToString & " in corso... "

                Dim strZipFile As String = "import\" & ListBox1.Items(arr).ToString
                Dim strSaveFile As String = "import"
                ' ZipFile.Read throws if the archive is missing or not a valid zip, which also
                ' abandons the remaining archives; Using closes the archive on any exit.
                Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(strZipFile)
                    Dim e1 As Ionic.Zip.ZipEntry
                    ' looping through all entries and extract 
                    For Each e1 In zip
                        ' Skips entries such as ../x.csv that would resolve above the import
                        ' folder.
                        If Not IsInsideFolder(strSaveFile, e1.FileName) Then Continue For
                        ' OverwriteSilently lets a rerun replace the CSVs left by the previous run
                        ' instead of failing on existing files.
                        e1.Extract(strSaveFile, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                    Next
                End Using
            Next

            Label3.Text = "Estrazione Completato con SUCCESSO!!!"
            Call Button2_Click(sender, e)


        Catch ex As Exception
            Label3.Text = "Estrazione Completato con ERRORI!!!"

        End Try

    End Sub

    ''' <summary>
    ''' Reloads each table named by the configured prefix plus a fixed suffix (_arti, _arti_listini,
    ''' _alias and the rest) from the matching import/imp_&lt;suffix&gt;.csv. Every table gets the
    ''' same block: delete all rows, bulk-load the CSV, commit, so adding a table means copying a
    ''' block with a new suffix and file name.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Try
            Dim dbconn As System.Data.Odbc.OdbcConnection
            Dim dbcmd As System.Data.Odbc.OdbcCommand

            ' The prefix is concatenated into every statement, so a prefix of X makes the first
            ' statement DELETE FROM X_arti.
            Dim TABELLA As String = Configurazione.CONFIG("20")
            Dim server As String = Configurazione.CONFIG("10")
            Dim database As String = Configurazione.CONFIG("11")
            Dim user As String = Configurazione.CONFIG("13")
            Dim pass = Configurazione.CONFIG("14")
            ' azzero l'oggetto connessione
            dbconn = New System.Data.Odbc.OdbcConnection()

            ' The driver name must match an ODBC driver installed on this machine; server,
            ' database and login come from configuration entries.
            dbconn.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};" & _
                                    "Server=" & server & ";" & _
                                    "Database=" & database & ";" & _
                                    "User=" & user & ";" & _
                                    "Password=" & pass & ";" & _
                                    "Option=3;"

            Dim chioma As String
            ' Each archive is emptied and loaded in its own transaction, so one that fails to
            ' load keeps its rows; its error is kept and shown once all are done.
            Dim transazione As System.Data.Odbc.OdbcTransaction = Nothing
            ' Gains one line per failed table, in the order the tables are processed.
            Dim errori As String = ""


            Try

                chioma = "DELETE FROM " + TABELLA + "_arti"

                ' The connection is opened only in this first block; if Open fails, every later
                ' BeginTransaction fails too, so errori ends up with one message per table.
                dbconn.Open()

                transazione = dbconn.BeginTransaction()
                dbcmd = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                ' The delete runs inside the transaction, so a load that fails below leaves the
                ' delete uncommitted as well.
                dbcmd.ExecuteNonQuery()
                Application.DoEvents()
                Label3.Text = "Importa Articoli in corso... "

                ' With LOCAL the client reads and sends the file, so the path is resolved on this
                ' machine against its working directory, where extraction left the CSVs. In the VB
                ' literal '""' is one double quote, and '\\' reaches MySQL as two backslashes,
                ' which it reads as a single backslash; '\n' is MySQL's newline escape. With no
                ' column list, fields must follow the table's column order.
                chioma = "LOAD data local infile 'import/imp_arti.csv' INTO TABLE " + TABELLA + "_arti  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd.ExecuteNonQuery()
                ' Commit makes the delete and the load permanent together; only from here is the
                ' table's old content gone.
                transazione.Commit()

            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf

            Finally
                ' Disposing a transaction that was never committed rolls it back; after a commit
                ' it only releases the object.
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try

            'listini

            Try

                ' Each later block reuses the open connection and starts its own transaction on
                ' it.
                chioma = "DELETE FROM " + TABELLA + "_arti_listini"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd1 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd1.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa listini in corso... "

                ' Same CSV format as the first table; the later blocks differ only in table
                ' suffix, file name and status text.
                chioma = "LOAD data local infile 'import/imp_arti_listini.csv' INTO TABLE " + TABELLA + "_arti_listini  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd1 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd1.ExecuteNonQuery()
                transazione.Commit()

            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf

            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try

            'alias
            Try

                chioma = "DELETE FROM " + TABELLA + "_alias"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd2 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd2.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa alias in corso... "

                chioma = "LOAD data local infile 'import/imp_alias.csv' INTO TABLE " + TABELLA + "_alias  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd2 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd2.ExecuteNonQuery()
                transazione.Commit()

            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf

            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'anamer

            Try

                chioma = "DELETE FROM " + TABELLA + "_anamer"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd3 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd3.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa anamer in corso... "

                chioma = "LOAD data local infile 'import/imp_anamer.csv' INTO TABLE " + TABELLA + "_anamer  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd3 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd3.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf

            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'ananatart

            Try

                chioma = "DELETE FROM " + TABELLA + "_ananatart"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd4 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd4.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa ananatart in corso... "

                chioma = "LOAD data local infile 'import/imp_ananatart.csv' INTO TABLE " + TABELLA + "_ananatart  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd4 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd4.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'prez
            Try

                chioma = "DELETE FROM " + TABELLA + "_prez"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd5 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd5.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa prez in corso... "

                chioma = "LOAD data local infile 'import/imp_prez.csv' INTO TABLE " + TABELLA + "_prez  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd5 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd5.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'rudt
            Try

                chioma = "DELETE FROM " + TABELLA + "_rudt"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd6 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd6.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa rudt in corso... "

                chioma = "LOAD data local infile 'import/imp_rudt.csv' INTO TABLE " + TABELLA + "_rudt  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd6 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd6.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'pico
            Try

                chioma = "DELETE FROM " + TABELLA + "_pico"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd7 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd7.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa pico in corso... "

                chioma = "LOAD data local infile 'import/imp_pico.csv' INTO TABLE " + TABELLA + "_pico  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd7 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd7.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'artp_qta
            Try

                chioma = "DELETE FROM " + TABELLA + "_artp_qta"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd8 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd8.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa artp_qta in corso... "

                chioma = "LOAD data local infile 'import/imp_artp_qta.csv' INTO TABLE " + TABELLA + "_artp_qta  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd8 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd8.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'scad_d
            Try

                chioma = "DELETE FROM " + TABELLA + "_scad_d"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd9 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd9.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa scad_d in corso... "

                chioma = "LOAD data local infile 'import/imp_scad_d.csv' INTO TABLE " + TABELLA + "_scad_d  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd9 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd9.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'scad_m
            Try

                chioma = "DELETE FROM " + TABELLA + "_scad_m"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd10 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd10.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa scad_m in corso... "

                chioma = "LOAD data local infile 'import/imp_scad_m.csv' INTO TABLE " + TABELLA + "_scad_m  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd10 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd10.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'ordc_d
            Try

                chioma = "DELETE FROM " + TABELLA + "_ordc_d"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd11 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd11.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa ordc_d in corso... "

                chioma = "LOAD data local infile 'import/imp_ordc_d.csv' INTO TABLE " + TABELLA + "_ordc_d  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd11 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd11.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'vidcd
            Try

                chioma = "DELETE FROM " + TABELLA + "_vidcd"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd12 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd12.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa vidcd in corso... "

                chioma = "LOAD data local infile 'import/imp_vidcd.csv' INTO TABLE " + TABELLA + "_vidcd  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd12 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd12.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'pico_vid
            Try

                chioma = "DELETE FROM " + TABELLA + "_pico_vid"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd13 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd13.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa pico_vid in corso... "

                chioma = "LOAD data local infile 'import/imp_pico_vid.csv' INTO TABLE " + TABELLA + "_pico_vid  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd13 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd13.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'artm_for
            Try

                chioma = "DELETE FROM " + TABELLA + "_artm_for"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd14 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd14.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa artm_for in corso... "

                chioma = "LOAD data local infile 'import/imp_artm_for.csv' INTO TABLE " + TABELLA + "_artm_for  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd14 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd14.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'ordf_d
            Try

                chioma = "DELETE FROM " + TABELLA + "_ordf_d"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd15 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd15.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa ordf_d in corso... "

                chioma = "LOAD data local infile 'import/imp_ordf_d.csv' INTO TABLE " + TABELLA + "_ordf_d  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd15 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd15.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'artp_ordi
            Try

                chioma = "DELETE FROM " + TABELLA + "_artp_ordi"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd16 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd16.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa artp_ordi in corso... "

                chioma = "LOAD data local infile 'import/imp_artp_ordi.csv' INTO TABLE " + TABELLA + "_artp_ordi  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd16 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd16.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'artm_vid
            Try

                chioma = "DELETE FROM " + TABELLA + "_artm_vid"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd17 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd17.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa artm_vid in corso... "

                chioma = "LOAD data local infile 'import/imp_artm_vid.csv' INTO TABLE " + TABELLA + "_artm_vid  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd17 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd17.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'vidad
            Try

                chioma = "DELETE FROM " + TABELLA + "_vidad"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd18 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd18.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa _vidad in corso... "

                chioma = "LOAD data local infile 'import/imp_vidad.csv' INTO TABLE " + TABELLA + "_vidad  FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""' ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd18 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd18.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            'tpagam_anapag
            Try

                chioma = "DELETE FROM " + TABELLA + "_tpagam_anapag"

                transazione = dbconn.BeginTransaction()
                Dim dbcmd19 As New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd19.ExecuteNonQuery()

                Application.DoEvents()

                Label3.Text = "Importa _tpagam_anapag in corso... "

                ' Built over three lines, but it yields the same clauses as the other loads.
                chioma = "LOAD data local infile 'import/imp_tpagam_anapag.csv' INTO TABLE " + TABELLA + "_tpagam_anapag" _
                                & " FIELDS TERMINATED BY ',' OPTIONALLY ENCLOSED BY '""'" _
                            & " ESCAPED BY '\\' LINES TERMINATED BY '\n' "
                dbcmd19 = New System.Data.Odbc.OdbcCommand(chioma, dbconn, transazione)
                dbcmd19.ExecuteNonQuery()
                transazione.Commit()
            Catch ex As Exception
                errori = errori & ex.Message & vbCrLf
            Finally
                If transazione IsNot Nothing Then transazione.Dispose()

            End Try
            ' The connection is closed before the throw below, so it is released even when errors
            ' were collected.
            dbconn.Close()
            ' Raising the joined messages sends them to the outer catch; two failed tables, for
            ' example, give one message box with two lines.
            If errori <> "" Then Throw New Exception(errori)

            Application.DoEvents()
            Label3.Text = "Aggiornamento Eseguito con SUCCESSO!!!"
            Application.DoEvents()
        Catch ex As Exception
            Application.DoEvents()
            Label3.Text = "Aggiornamento Eseguito con ERRORI!!! "
            MsgBox(ex.Message)

        End Try


    End Sub

    ''' <summary>
    ''' Downloads foto.zip from the same FTP folder into import\foto.zip and then extracts it. On
    ''' error only the label changes, with the current time appended, and extraction does not run.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Label3.Visible = True
        Label3.Text = "Attendere Prego......."

        Application.DoEvents()
        Me.Show()
        Try
            Label3.Text = "Collegamento Ftp in corso..."
            Application.DoEvents()

            Dim strUserName As String = Configurazione.CONFIG("16")
            Dim strPassword As String = Configurazione.CONFIG("17")
            Dim ftpstring As String = Configurazione.CONFIG("15") + "/" + Configurazione.CONFIG("18")


            Dim myCredentials As New System.Net.NetworkCredential(strUserName, strPassword)

            ' Here arr counts read calls, not files, and is shown in the label as a progress
            ' counter.
            Dim arr = 0
            Dim ftpPath As String = "ftp://" + ftpstring + "/" + "foto.zip"

            Dim myRequest As Net.WebRequest
            myRequest = Net.WebRequest.Create(New Uri(ftpPath))
            myRequest.Credentials = myCredentials
            myRequest.Method = WebRequestMethods.Ftp.DownloadFile
            Dim response As WebResponse = CType(myRequest.GetResponse(), FtpWebResponse)

            Dim buffer(4095) As Byte 'Creo un buffer di 4kb
            Dim byteLetti As Integer

            Dim responseStream As IO.Stream = response.GetResponseStream()

            Dim localfile As String

            localfile = "import\" & "foto.zip"

            Dim fileStream As New IO.FileStream(localfile, IO.FileMode.Create)

            Do
                Application.DoEvents()
                ' The counter rises once per read, including the final 0-byte read; a 10,000-byte
                ' file needs three full or partial 4096-byte reads plus one, so it ends at 4 or
                ' higher if reads return less.
                arr = arr + 1
                Label3.Text = "Downloads File Foto in corso...  " & arr
                byteLetti = responseStream.Read(buffer, 0, buffer.Length)
                fileStream.Write(buffer, 0, byteLetti)

            Loop While (byteLetti <> 0)
            'Chiudo lo stream
            responseStream.Close()
            fileStream.Flush()
            fileStream.Close()
            response.Close()

            Label3.Text = "Downloads Foto Completato con SUCCESSO!!!" & Date.Now()
            ' Extraction runs only after the download completed without an exception.
            Call Button5_Click(sender, e)

        Catch ex As Exception

            Label3.Text = "Downloads Foto Completato con ERRORI!!!" & Date.Now()
        End Try

    End Sub

    Private Sub sync_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Returns True when entryName, joined to baseDir and fully resolved, lies under baseDir. Both
    ''' paths are made absolute against the current directory, and root gets a trailing separator so
    ''' a sibling such as import2 cannot pass as inside import. With current directory C:\app, entry
    ''' ../x.csv resolves to C:\app\x.csv, which lacks the prefix C:\app\import\ and is rejected,
    ''' while sub/a.csv becomes C:\app\import\sub\a.csv and passes. A rooted entry name replaces
    ''' baseDir in Path.Combine and so fails the test.
    ''' </summary>
    Private Function IsInsideFolder(baseDir As String, entryName As String) As Boolean
        Dim root As String = IO.Path.GetFullPath(baseDir)
        If Not root.EndsWith(IO.Path.DirectorySeparatorChar.ToString()) Then
            root &= IO.Path.DirectorySeparatorChar
        End If
        Dim target As String = IO.Path.GetFullPath(IO.Path.Combine(baseDir, entryName))
        ' Case is ignored, so C:\APP\Import\ and C:\app\import\ count as the same prefix.
        Return target.StartsWith(root, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Extracts import\foto.zip into the foto folder, skipping entries that resolve outside it and
    ''' overwriting existing files, then runs the database load. Failure sets only the label, with
    ''' no message box, and skips the load.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Try

            Application.DoEvents()
            Label3.Text = "Estazione File Foto in corso... "

            Dim strZipFile As String = "import\foto.zip"
            Dim strSaveFile As String = "foto"
            ' Read throws if the download did not produce a valid zip; Using closes the archive on
            ' any exit.
            Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(strZipFile)
                Dim e1 As Ionic.Zip.ZipEntry
                ' looping through all entries and extract 
                For Each e1 In zip
                    If Not IsInsideFolder(strSaveFile, e1.FileName) Then Continue For
                    e1.Extract(strSaveFile, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                Next
            End Using



            Label3.Text = "Estrazione Completato con SUCCESSO!!!"
            ' The database load reads the CSVs in import, not the files extracted here, so it
            ' reloads the tables from whatever CSVs the last archive extraction left there.
            Call Button2_Click(sender, e)


        Catch ex As Exception
            Label3.Text = "Estrazione Completato con ERRORI!!!"

        End Try

    End Sub
End Class
