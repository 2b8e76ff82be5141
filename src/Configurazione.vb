' Keeps the application's settings in a one-row config table of a MySQL database reached over
' ODBC, and gives a form to view, save and set up that table. CONFIG and the form's Load handler
' both open the database with fixed built-in connection values and read the row by column position
' 1 to 21; CONFIG returns one value chosen by a numeric key, while Load copies every value into
' the form's controls. The save button connects with what the user typed, deletes all rows and
' inserts one row built from the controls. Load, the save and CONFIG therefore all depend on the
' column order that the table-creation button lays down. Three more buttons start batch files from
' a backup folder.
Imports System.Data
Imports System.Data.Odbc
''' <summary>
''' Runs as a form (it handles MyBase.Load and calls Me.Close); the control names carry no meaning,
''' so which control holds which setting is fixed only by the Load and save handlers.
''' </summary>
Public Class Configurazione

#Region "PER LEGGERE IL FILE DI CONFIGURAZIONE"

    ''' <summary>
    ''' Returns the setting numbered by CAMPO, "1" to "21", which is the column at that position of
    ''' the config row (position 0 being idconfig); for example CONFIG("9") gives tip_db. A key
    ''' outside that set comes back unchanged. With several rows the last row read wins, and a NULL
    ''' column keeps the value read from an earlier row. With no rows, keys 10, 11, 13 and 14 return
    ''' the built-in connection defaults and the other keys return Nothing.
    ''' </summary>
    Public Function CONFIG(ByVal CAMPO As String) As String
        ' Every failure, from opening the connection to running the query, is swallowed here, and
        ' the function falls through to return CAMPO as it stood, which is usually the key string
        ' itself.
        Try

            ' These stay Nothing until a row fills them, and Nothing is what the caller receives
            ' for these keys when the table is empty.
            Dim anno_gestione, costi, totdoc_visible, mittente_mail, smtp_mail, oggetto_mail, testo_mail, dest_mail, tip_db, porta_db, server_ftp, utente_ftp, pw_ftp, import_ftp, export_ftp, siglazie As Object

            'Creo la query per leggere   LA TABELLA CONFIG
            Dim NOME_TABELLA As String = "Config"
            ' These defaults are used to open the connection and also serve as the fallback
            ' results for keys 10, 11, 13 and 14; the row read later replaces them, but the
            ' connection already opened keeps using the defaults.
            Dim SERVER_DB As Object = "localhost"
            Dim NOME_DB As Object = "IMP_RP"
            Dim UTENTE_DB As Object = "root"
            Dim PASSWORD_DB As Object = "root"

            Dim disponibili As Object

            'Creo un oggetto connesione
            Dim ConnessioneDB As New OdbcConnection

            'Stringa di connesione
            ConnessioneDB.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};" & _
            "Server=" & SERVER_DB & ";" & _
            "Database=" & NOME_DB & ";" & _
            "User=" & UTENTE_DB & ";" & _
            "Password=" & PASSWORD_DB & ";" & _
            "Option=3;"


            'Creo la query per Selezionare tutti i record 
            Dim sSQL As String
            ' SELECT * returns columns in the table's own order, which must match the fixed
            ' indexes read below.
            sSQL = "SELECT * FROM " & NOME_TABELLA


            'apriamo la connessione
            ConnessioneDB.Open()

            '-------------------------------------------------------
            'Creiamo un comando associando connessione e query:
            Dim ListaComandi As New OdbcCommand(sSQL, ConnessioneDB)

            'Creiamo un DataReader per leggere il risultato
            Dim Risultato As OdbcDataReader = ListaComandi.ExecuteReader


            'Estraiamo le informazioni dalla tabella effettuando un ciclo While
            While Risultato.Read()

                ' Each read has its own Try because GetString throws on a NULL column; the
                ' swallowed error leaves the variable at its previous value and lets the loop go
                ' on to the next column.
                Try
                    ' Index 1 rather than 0 skips idconfig, the auto-increment column that
                    ' Button1_Click creates first.
                    anno_gestione = Risultato.GetString(1)
                Catch
                End Try
                Try
                    costi = Risultato.GetString(2)
                Catch
                End Try
                Try
                    totdoc_visible = Risultato.GetString(3)
                Catch
                End Try
                Try
                    mittente_mail = Risultato.GetString(4)
                Catch
                End Try
                Try
                    smtp_mail = Risultato.GetString(5)
                Catch
                End Try
                Try
                    oggetto_mail = Risultato.GetString(6)
                Catch
                End Try
                Try
                    testo_mail = Risultato.GetString(7)
                Catch
                End Try
                Try
                    dest_mail = Risultato.GetString(8)
                Catch
                End Try
                Try
                    tip_db = Risultato.GetString(9)
                Catch
                End Try
                Try
                    ' Overwrites the default host with the stored one, so key 10 reports the
                    ' stored server even though this connection used the default.
                    SERVER_DB = Risultato.GetString(10)
                Catch
                End Try
                Try
                    NOME_DB = Risultato.GetString(11)
                Catch
                End Try
                Try
                    porta_db = Risultato.GetString(12)
                Catch
                End Try
                Try
                    UTENTE_DB = Risultato.GetString(13)
                Catch
                End Try
                Try
                    PASSWORD_DB = Risultato.GetString(14)
                Catch
                End Try
                Try
                    server_ftp = Risultato.GetString(15)
                Catch
                End Try
                Try
                    utente_ftp = Risultato.GetString(16)
                Catch
                End Try
                Try
                    pw_ftp = Risultato.GetString(17)
                Catch
                End Try
                Try
                    import_ftp = Risultato.GetString(18)
                Catch
                End Try
                Try
                    export_ftp = Risultato.GetString(19)
                Catch
                End Try
                Try
                    siglazie = Risultato.GetString(20)
                Catch
                End Try
                Try
                    disponibili = Risultato.GetString(21)
                Catch
                End Try

            End While

            ' Keys are compared as exact strings, so " 1" or "01" match no branch and are returned
            ' as given.
            If CAMPO = "1" Then
                CAMPO = anno_gestione
            ElseIf CAMPO = "2" Then
                CAMPO = costi
            ElseIf CAMPO = "3" Then
                CAMPO = totdoc_visible
            ElseIf CAMPO = "4" Then
                CAMPO = mittente_mail
            ElseIf CAMPO = "5" Then
                CAMPO = smtp_mail
            ElseIf CAMPO = "6" Then
                CAMPO = oggetto_mail
            ElseIf CAMPO = "7" Then
                CAMPO = testo_mail
            ElseIf CAMPO = "8" Then
                CAMPO = dest_mail
            ElseIf CAMPO = "9" Then
                CAMPO = tip_db
            ElseIf CAMPO = "10" Then
                CAMPO = SERVER_DB
            ElseIf CAMPO = "11" Then
                CAMPO = NOME_DB
            ElseIf CAMPO = "12" Then
                CAMPO = porta_db
            ElseIf CAMPO = "13" Then
                CAMPO = UTENTE_DB
            ElseIf CAMPO = "14" Then
                CAMPO = PASSWORD_DB
            ElseIf CAMPO = "15" Then
                CAMPO = server_ftp
            ElseIf CAMPO = "16" Then
                CAMPO = utente_ftp
            ElseIf CAMPO = "17" Then
                CAMPO = pw_ftp
            ElseIf CAMPO = "18" Then
                CAMPO = import_ftp
            ElseIf CAMPO = "19" Then
                CAMPO = export_ftp
            ElseIf CAMPO = "20" Then
                CAMPO = siglazie
            ElseIf CAMPO = "21" Then
                CAMPO = disponibili
            End If
            ConnessioneDB.Close()
        Catch ex As Exception

        End Try

        ' CAMPO doubles as the result: by now it holds either the chosen setting or the untouched
        ' key.
        Return CAMPO

    End Function

    ''' <summary>
    ''' Saves the form as the new configuration: it reads all 21 controls, connects with the server,
    ''' database, user and password typed on the form, then deletes every row of CONFIG and inserts
    ''' one row, inside one transaction. The port and database type are stored but play no part in
    ''' the connection string, so a save can target a different database from the one Load read.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Dim NOME_TABELLA As String = "config"
        Dim anno_gestione, costi, tot_doc_v, mitt_mail, smtpmail, ogg_mail, testo_mail As Object
        Dim dest_mail, tipo_dbx, serv_dbx, utente_dbx, pw_dbx, porta_dbx As Object
        Dim server_ftp, ut_ftp, pw_ftp, import_ftp, export_ftp As Object
        Dim nome_dbx As Object = TextBox14.Text
        Dim siglazie As Object = TextBox15.Text

        'Creo un oggetto connesione
        Dim ConnessioneDB As New OdbcConnection
        anno_gestione = ComboBox6.Text
        costi = ComboBox7.Text
        tot_doc_v = ComboBox3.Text
        tipo_dbx = ComboBox2.Text
        serv_dbx = TextBox1.Text
        porta_dbx = TextBox3.Text
        utente_dbx = TextBox4.Text
        pw_dbx = TextBox2.Text
        mitt_mail = TextBox8.Text
        smtpmail = ComboBox1.Text
        ogg_mail = TextBox9.Text
        testo_mail = TextBox10.Text
        dest_mail = TextBox11.Text
        server_ftp = TextBox5.Text
        ut_ftp = TextBox6.Text
        pw_ftp = TextBox7.Text
        import_ftp = TextBox12.Text
        export_ftp = TextBox13.Text
        Dim disponibili As Object = ComboBox4.Text
        Try
            'Stringa di connesione
            ConnessioneDB.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};" & _
            "Server=" & serv_dbx & ";" & _
            "Database=" & nome_dbx & ";" & _
            "User=" & utente_dbx & ";" & _
            "Password=" & pw_dbx & ";" & _
            "Option=3;"


            'Creo la query per INSERT  
            Dim sSQL2 As String = "insert INTO " & NOME_TABELLA + " (1_anno_gestione,costi,totdoc_visible,mittente_mail,smtp_mail,oggetto_mail,testo_mail,dest_mail,tip_db,server_db,porta_db,utente_db,pw_db,nome_db,server_ftp,utente_ftp,pw_ftp,import_ftp,export_ftp,siglazie,disponibili) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            ' The order here must match the column list in sSQL2 one for one, because the ?
            ' markers are bound by position; note that the list puts nome_db after pw_db, unlike
            ' the table order that Load and CONFIG read back.
            Dim valori() As Object = {anno_gestione, costi, tot_doc_v, mitt_mail, smtpmail, ogg_mail, testo_mail, dest_mail, tipo_dbx, serv_dbx, porta_dbx, utente_dbx, pw_dbx, nome_dbx, server_ftp, ut_ftp, pw_ftp, import_ftp, export_ftp, siglazie, disponibili}

            ' Runs before the insert so that only the new row remains. Both run in one
            ' transaction, so if the insert fails the Close in the Catch rolls the delete back.
            Dim sSQL As String = "DELETE FROM CONFIG"

            Try
                'apriamo la connessione
                ConnessioneDB.Open()
                ' Both commands are given this transaction, because an OdbcCommand on a connection
                ' with a pending transaction must be enlisted in it.
                Dim Transazione As OdbcTransaction = ConnessioneDB.BeginTransaction()

                '-------------------------------------------------------
                'Creiamo un comando associando connessione e query:
                Dim ListaComandi As New OdbcCommand(sSQL, ConnessioneDB, Transazione)

                'Creiamo un DataReader per leggere il risultato
                Dim Risultato As OdbcDataReader = ListaComandi.ExecuteReader

                ' A new command replaces the delete command, with the insert text and the same
                ' transaction.
                ListaComandi = New OdbcCommand(sSQL2, ConnessioneDB, Transazione)
                For Each valore As Object In valori
                    ' ODBC ignores the "?" name; only the order of the AddWithValue calls decides
                    ' which marker gets which value.
                    ListaComandi.Parameters.AddWithValue("?", valore)
                Next
                Risultato = ListaComandi.ExecuteReader
                ' Commit makes the delete and the insert take effect together, so the table ends
                ' with exactly the single new row.
                Transazione.Commit()
                ConnessioneDB.Close()
            Catch ex As Exception
                ConnessioneDB.Close()
                ' Shows the driver's error text to the user.
                MsgBox(ex.Message, vbOKOnly + vbDefaultButton1, Nothing)
                Exit Sub
            End Try


            ' Reached only when the save worked; after an error the form stays open.
            Me.Close()
            ' The confirmation is shown after the form has been asked to close.
            MsgBox("Parametri Correttamente Modificati")
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Fills the controls from the config table when the form opens, using the same fixed
    ''' connection defaults and column positions as CONFIG, so the form shows what CONFIG would
    ''' return. The reads and the control assignments both run inside the loop, so with several rows
    ''' the controls end up showing the last row.
    ''' </summary>
    Private Sub Configurazione_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            Dim anno_gestione, costi, totdoc_visible, mittente_mail, smtp_mail, oggetto_mail, testo_mail, dest_mail, tip_db, porta_db, server_ftp, utente_ftp, pw_ftp, import_ftp, export_ftp, siglazie, disponibili As Object

            'Creo la query per leggere   LA TABELLA CONFIG
            Dim NOME_TABELLA As String = "Config"
            ' The form always loads from this fixed database, even when the stored row names
            ' another server; the save, by contrast, connects to whatever the form then shows.
            Dim SERVER_DB As Object = "localhost"
            Dim NOME_DB As Object = "IMP_RP"
            Dim UTENTE_DB As Object = "root"
            Dim PASSWORD_DB As Object = "root"


            'Creo un oggetto connesione
            Dim ConnessioneDB As New OdbcConnection

            'Stringa di connesione
            ConnessioneDB.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};" & _
            "Server=" & SERVER_DB & ";" & _
            "Database=" & NOME_DB & ";" & _
            "User=" & UTENTE_DB & ";" & _
            "Password=" & PASSWORD_DB & ";" & _
            "Option=3;"


            'Creo la query per Selezionare tutti i record 
            Dim sSQL As String
            sSQL = "SELECT * FROM " & NOME_TABELLA


            'apriamo la connessione
            ConnessioneDB.Open()

            '-------------------------------------------------------
            'Creiamo un comando associando connessione e query:
            Dim ListaComandi As New OdbcCommand(sSQL, ConnessioneDB)

            'Creiamo un DataReader per leggere il risultato
            Dim Risultato As OdbcDataReader = ListaComandi.ExecuteReader


            'Estraiamo le informazioni dalla tabella effettuando un ciclo While
            While Risultato.Read()

                ' A NULL column throws here, and the variable keeps its value from the previous
                ' row, or Nothing on the first row.
                Try
                    anno_gestione = Risultato.GetString(1)
                Catch
                End Try
                Try
                    costi = Risultato.GetString(2)
                Catch
                End Try
                Try
                    totdoc_visible = Risultato.GetString(3)
                Catch
                End Try
                Try
                    mittente_mail = Risultato.GetString(4)
                Catch
                End Try
                Try
                    smtp_mail = Risultato.GetString(5)
                Catch
                End Try
                Try
                    oggetto_mail = Risultato.GetString(6)
                Catch
                End Try
                Try
                    testo_mail = Risultato.GetString(7)
                Catch
                End Try
                Try
                    dest_mail = Risultato.GetString(8)
                Catch
                End Try
                Try
                    tip_db = Risultato.GetString(9)
                Catch
                End Try
                Try
                    SERVER_DB = Risultato.GetString(10)
                Catch
                End Try
                Try
                    NOME_DB = Risultato.GetString(11)
                Catch
                End Try
                Try
                    porta_db = Risultato.GetString(12)
                Catch
                End Try
                Try
                    UTENTE_DB = Risultato.GetString(13)
                Catch
                End Try
                Try
                    PASSWORD_DB = Risultato.GetString(14)
                Catch
                End Try
                Try
                    server_ftp = Risultato.GetString(15)
                Catch
                End Try
                Try
                    utente_ftp = Risultato.GetString(16)
                Catch
                End Try
                Try
                    pw_ftp = Risultato.GetString(17)
                Catch
                End Try
                Try
                    import_ftp = Risultato.GetString(18)
                Catch
                End Try
                Try
                    export_ftp = Risultato.GetString(19)
                Catch
                End Try
                Try
                    siglazie = Risultato.GetString(20)
                Catch
                End Try
                Try
                    disponibili = Risultato.GetString(21)
                Catch
                End Try
                ' Each control assignment is also wrapped, so one failing control does not stop
                ' the rest. The pairing must stay the mirror of Button12_Click's reads, or a save
                ' right after a load would move values between settings.
                Try
                    ComboBox6.Text = anno_gestione
                Catch
                End Try
                Try
                    ComboBox7.Text = costi
                Catch
                End Try
                Try
                    ComboBox3.Text = totdoc_visible
                Catch
                End Try
                Try
                    TextBox8.Text = mittente_mail
                Catch
                End Try
                Try
                    ComboBox1.Text = smtp_mail
                Catch
                End Try
                Try
                    TextBox9.Text = oggetto_mail
                Catch
                End Try
                Try
                    TextBox10.Text = testo_mail
                Catch
                End Try
                Try
                    TextBox11.Text = dest_mail
                Catch
                End Try
                Try
                    ComboBox2.Text = tip_db
                Catch
                End Try
                ' TextBox1 gets the stored server and TextBox14 below gets the stored database
                ' name, the two values the save later uses to connect.
                Try
                    TextBox1.Text = SERVER_DB
                Catch
                End Try
                Try
                    TextBox3.Text = porta_db
                Catch
                End Try
                Try
                    TextBox4.Text = UTENTE_DB
                Catch
                End Try
                Try
                    TextBox2.Text = PASSWORD_DB
                Catch
                End Try
                Try
                    TextBox14.Text = NOME_DB
                Catch
                End Try
                Try
                    TextBox5.Text = server_ftp
                Catch
                End Try
                Try
                    TextBox6.Text = utente_ftp
                Catch
                End Try
                Try
                    TextBox7.Text = pw_ftp
                Catch
                End Try
                Try
                    TextBox12.Text = import_ftp
                Catch
                End Try
                Try
                    TextBox13.Text = export_ftp
                Catch
                End Try
                Try
                    TextBox15.Text = siglazie
                Catch
                End Try
                Try
                    ComboBox4.Text = disponibili
                Catch
                End Try
            End While
            ConnessioneDB.Close()

        Catch
            ' Reached when the connection or the query fails; the form still opens, with its
            ' controls not filled from the table.
            MsgBox("Operazione non Consentita", MsgBoxStyle.Exclamation)
            Exit Sub
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' Sets up the config table in the database named on the form, using the form's credentials. It
    ''' first tries CREATE TABLE; if that throws for any reason, it shows the error and then tries
    ''' to add the siglazie column to an existing table. Each attempt reports its own success or
    ''' error in a message box.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Try
            Dim server_db, utente_db, pw_db, db_esistente As Object
            server_db = TextBox1.Text
            utente_db = TextBox4.Text
            pw_db = TextBox2.Text
            db_esistente = TextBox14.Text

            Dim connessione As New OdbcConnection
            Dim comando As OdbcCommand, sql_update As Object, reader_provv As OdbcDataReader

            connessione.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};" & _
            "Server=" & server_db & ";" & _
            "Database=" & db_esistente & ";" & _
            "User=" & utente_db & ";" & _
            "Password=" & pw_db & ";" & _
            "Option=3;"

            'A questo punto creo il db da zero
            sql_update = "CREATE TABLE `config` (`idconfig` int(11) NOT NULL AUTO_INCREMENT," & _
                         "`1_anno_gestione` varchar(4) DEFAULT NULL," & _
                         "`costi` varchar(2) DEFAULT NULL," & _
                         "`totdoc_visible` varchar(2) DEFAULT NULL," & _
                         "`mittente_mail` varchar(100) DEFAULT NULL," & _
                         "`smtp_mail` varchar(100) DEFAULT NULL," & _
                         "`oggetto_mail` varchar(100) DEFAULT NULL,"
            ' The column order built here fixes the positions that CONFIG and Load read by index:
            ' idconfig at 0, 1_anno_gestione at 1, and so on up to disponibili at 21.
            sql_update = sql_update & "`testo_mail` varchar(255) DEFAULT NULL," & _
                         "`dest_mail` varchar(100) DEFAULT NULL," & _
                         "`tip_db` varchar(100) DEFAULT NULL," & _
                         "`server_db` varchar(150) DEFAULT NULL," & _
                         "`nome_db` varchar(100) DEFAULT NULL," & _
                         "`porta_db` varchar(45) DEFAULT NULL," & _
                         "`utente_db` varchar(100) DEFAULT NULL," & _
                         "`pw_db` varchar(100) DEFAULT NULL," & _
                         "`server_ftp` varchar(255) DEFAULT NULL," & _
                         "`utente_ftp` varchar(100) DEFAULT NULL,"
            ' These widths bound what the save can store; for example, siglazie holds up to 3
            ' characters and costi up to 2.
            sql_update = sql_update & "`pw_ftp` varchar(100) DEFAULT NULL," & _
                         "`import_ftp` varchar(200) DEFAULT NULL," & _
                         "`export_ftp` varchar(200) DEFAULT NULL," & _
                         "`siglazie` varchar(3) DEFAULT NULL," & _
                         "`disponibili` varchar(2) DEFAULT NULL," & _
                         "PRIMARY KEY (`idconfig`)" & _
                         ") ENGINE=InnoDB AUTO_INCREMENT=10 DEFAULT CHARSET=latin1;"

            'apriamo la connessione
            connessione.Open()


            'creo l'oggetto comando
            comando = New OdbcCommand(sql_update, connessione)
            ' The DDL is run through ExecuteReader, which returns no rows for it.
            reader_provv = comando.ExecuteReader()

            connessione.Close()

            MsgBox("Tabella Creata con successo!!!")
        Catch ex2 As Exception
            ' Any failure of the create, for example when config already exists, is shown and then
            ' treated as a request to upgrade the existing table.
            MsgBox(ex2.Message)
            Try
                Dim server_db, utente_db, pw_db, db_esistente As Object
                server_db = TextBox1.Text
                utente_db = TextBox4.Text
                pw_db = TextBox2.Text
                db_esistente = TextBox14.Text

                Dim connessione As New OdbcConnection
                Dim comando As OdbcCommand, sql_update As Object, reader_provv As OdbcDataReader

                ' The ALTER qualifies the table with the database name from TextBox14, and
                ' doubling any backtick keeps that name inside its quoted identifier. Adding
                ' siglazie right after export_ftp puts it at position 20, where the index reads
                ' expect it, when the earlier columns match the create statement.
                connessione.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};" & _
                "Server=" & server_db & ";" & _
                "Database=" & db_esistente & ";" & _
                "User=" & utente_db & ";" & _
                "Password=" & pw_db & ";" & _
                "Option=3;"

                'la tabella esiste già: aggiungo la colonna siglazie
                sql_update = "ALTER TABLE `" & Replace(CStr(db_esistente), "`", "``") & "`.`config` ADD COLUMN `siglazie` VARCHAR(3) NULL AFTER `export_ftp`;"

                'apriamo la connessione
                connessione.Open()


                'creo l'oggetto comando
                comando = New OdbcCommand(sql_update, connessione)
                reader_provv = comando.ExecuteReader()

                connessione.Close()

                MsgBox("Archivio Aggiornata con successo!!!")
            Catch ex3 As Exception
                ' When this also fails, for instance because the column already exists, only the
                ' driver's message is shown.
                MsgBox(ex3.Message)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Starts backup\backup.bat, a path resolved against the current working directory, without
    ''' waiting for it to finish; a start failure such as a missing file is reported in a message
    ''' box.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Process.Start("backup\backup.bat")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Starts backup\restore.bat the same way; the handler returns at once, so the form does not
    ''' know when or how the restore ends.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Process.Start("backup\restore.bat")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Starts backup\a1_0.bat from the same folder, with the same relative path and the same error
    ''' reporting as the other two buttons.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            Process.Start("backup\a1_0.bat")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
