' Lists order headers from oc_testata in DataGridView2 and acts on the selected order or on the
' whole list. Those actions upload orders as CSV files over FTP, show an order's lines, delete a
' header, flip its export flag, email an export file and append warehouse-2 lines to a remote
' file. The selected row index is shared state: DataGridView2_RowEnter writes it as text into
' Ts_label1, and the detail, delete, status and warehouse handlers read it back with Val.
' Button1_Click is the loader; it runs on form load, when CheckBox1 changes, and after each action
' that writes to a database. MySQL ODBC settings come from Configurazione.CONFIG keys, while mail
' and warehouse settings come from the Config table of a Jet database.
Imports System.Data.Odbc
Imports System.Data.Common
Imports System.Data
Imports System.Windows.Forms
Imports Ionic
Imports Ionic.Zip
Imports System.IO.StreamWriter
Imports System.Net
Imports System.Net.Mail
Imports System.Data.OleDb

''' <summary>
''' Button1_Click fills DataGridView2 columns in this order, and the handlers read cells by these
''' indexes: 0 numero, 1 rifdoc, 2 customer code, 3 customer name, 4 data, 5 totale, 6 export flag.
''' </summary>
Public Class Form4

    ''' <summary>
    ''' Filling the grid on open reuses the Button1 handler, so the first list depends on Label23,
    ''' Label24 and CheckBox1 as they stand when the form loads.
    ''' </summary>
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Button1_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Sends each listed order as its own CSV file to the FTP folder. For each order it deletes any
    ''' remote file of the same name, then appends one type-1 line per matching oc_testata row and
    ''' one type-2 line per oc_corpo row. Only after the upload stream is closed is the order
    ''' flagged export='SI'. An exception anywhere stops the loop. Orders finished before the
    ''' failure keep their flag, and the outer Catch reports the error and reloads the grid.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Try
            '------------------------------------------------------------------------------------------------------
            Dim strASql, doc As String
            Dim i, k As Integer
            '-------------------------DATI FTP--------------
            Dim host As String
            Dim usernameftp As String
            Dim passwordftp As String
            Dim testata As String
            '---------------conto file
            Dim pathfox As String
            '---------------LETTURA CAMPI
            Dim vcliente As String
            Dim data As String
            Dim doc2 As String
            Dim cliente As String
            Dim prodotto As String
            Dim descrizione As String
            Dim quantita As String
            Dim prezzo As String
            Dim sconto As String
            Dim note As String
            Dim pagamento As String
            Dim descliente As String
            '-------------------------DATI DATABASE--------------
            Dim server, database, username, pass As String


            '------------------------------------------------------


            Dim mydialog As New MsgBoxResult
            ' Answering No skips everything, including the grid reload.
            mydialog = MsgBox("Hai scelto Inviare i documenti tramite ftp. Verificare di essere connessi ad internet prima di procedere. Vuoi continuare con l'elaborazione?", MsgBoxStyle.YesNo)
            If (mydialog = MsgBoxResult.Yes) Then

                '-----------------inserimento riga e invio----------------------------------------
                Panel2.Visible = True
                Me.Panel2.Location = New System.Drawing.Point(319, 96)
                Label5.Text = "Attendere Prego......."
                ' DoEvents lets the panel and label repaint while the loop runs on the UI thread,
                ' and it also lets other clicks be processed in the middle of the send.
                Application.DoEvents()

                '-----------------------------------------------------------------
                usernameftp = Configurazione.CONFIG("16")
                passwordftp = Configurazione.CONFIG("17")
                host = Configurazione.CONFIG("15") + "/" + Configurazione.CONFIG("19")
                ' k leaves out the entry row. When the grid holds only that row, k is 0, the loop
                ' body never runs and the success message is still shown.
                k = DataGridView2.Rows.Count - 1
                ' Inside the loop the bar's value goes from 0 to k - 1, so it stops one step below
                ' Maximum.
                ProgressBar1.Maximum = k
                ProgressBar1.Value = 0

                Label5.Text = "Connessione con Fpt in corso..."
                Application.DoEvents()
                ' Every order row currently in DataGridView2 is sent, so the set follows the
                ' active filter. With "Solo Non Inviati" unchecked, orders already flagged 'SI'
                ' are uploaded again. The grid's last row is its empty entry row, not an order.
                For i = 0 To k - 1
                    ProgressBar1.Value = i
                    doc = DataGridView2.Rows(i).Cells(1).Value
                    vcliente = DataGridView2.Rows(i).Cells(6).Value
                    ' The file name is the document reference plus .csv, with / and : replaced by
                    ' _ because / would otherwise act as a path separator in the FTP URL. For
                    ' example, rifdoc A/7:B gives A_7_B.csv.
                    testata = doc & ".csv"
                    testata = Replace(testata, "/", "_")
                    testata = Replace(testata, ":", "_")

                    '----------------------------------------------------------
                    Dim credential As NetworkCredential
                    Dim outstr As String
                    Dim tableftp, fpathtot As String


                    Dim Myconftp As OdbcConnection
                    Dim ftprequest As System.Net.FtpWebRequest
                    Dim fcomando As OdbcCommand
                    Dim tablereader As OdbcDataReader

                    credential = New NetworkCredential(usernameftp, passwordftp)
                    Label5.Text = "Preparzione Export Documento..."
                    Application.DoEvents()

                    fpathtot = "ftp://" & host & "/" & testata
                    ' requestFile is created here for the later append to the same URI. An
                    ' FtpWebRequest serves a single request, so the delete below uses its own
                    ' FtpWebRequest.
                    Dim requestFile As System.Net.WebRequest = WebRequest.Create(New Uri(fpathtot))
                    requestFile.Credentials = credential
                    ' Deleting first makes the append below write a fresh file instead of adding
                    ' to an earlier upload of the same order. The empty Catch covers a file that
                    ' does not exist yet, and it swallows any other delete failure as well.
                    Try
                        ftprequest = DirectCast(System.Net.WebRequest.Create(New Uri(fpathtot)), System.Net.FtpWebRequest)
                        ftprequest.Credentials = New NetworkCredential(usernameftp, passwordftp)
                        ftprequest.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
                        Dim respFTP As System.Net.FtpWebResponse = DirectCast(ftprequest.GetResponse(), System.Net.FtpWebResponse)
                        respFTP.Close()

                    Catch

                    End Try


                    ' AppendFile creates the file when it is missing. GetRequestStream opens the
                    ' data connection, so login or connection errors surface here and jump to the
                    ' outer Catch.
                    requestFile.Method = WebRequestMethods.Ftp.AppendFile
                    Dim ftpStream As System.IO.Stream = requestFile.GetRequestStream()
                    ' With ASCII encoding, any character outside 7-bit ASCII, such as an accented
                    ' letter in a name or note, is written as '?'.
                    Dim myWriter2 As New System.IO.StreamWriter(ftpStream, System.Text.Encoding.ASCII)

                    Label5.Text = "Collegamento effettuato..."
                    Application.DoEvents()
                    tableftp = "oc_corpo"
                    'Esportazione Testata
                    server = Configurazione.CONFIG("10")
                    database = Configurazione.CONFIG("11")
                    username = Configurazione.CONFIG("13")
                    pass = Configurazione.CONFIG("14")

                    Label5.Text = "Esportazione Documento in corso "
                    Application.DoEvents()

                    Myconftp = New OdbcConnection
                    Myconftp.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & server & ";Database=" & database & ";User=" & username & ";Password=" & pass & ";Option=3;"

                    tableftp = "oc_testata"
                    ' ODBC binds ? markers by position, so the name @rifdoc is ignored. If(doc,
                    ' "") passes an empty string when the grid cell holds Nothing.
                    strASql = "SELECT * FROM " & tableftp & " where rifdoc=?"
                    Myconftp.Open()

                    fcomando = New Odbc.OdbcCommand(strASql, Myconftp)
                    fcomando.Parameters.AddWithValue("@rifdoc", If(doc, ""))

                    tablereader = fcomando.ExecuteReader

                    ' The customer's name, looked up from CLIENTI into grid cell 3, ends both records.
                    descliente = DataGridView2.Rows(i).Cells(3).Value
                    ' Each matching header row writes one line in the form
                    ' 1;rifdoc;cliente;data;note;pagamento;customer name;
                    While tablereader.Read = True
                        Label5.Text = doc2
                        Application.DoEvents()
                        ' Columns 1 to 3 have no fallback, so a NULL there throws and aborts the
                        ' whole send through the outer Catch.
                        doc2 = tablereader.GetString(1)
                        cliente = tablereader.GetString(2)
                        data = tablereader.GetString(3)
                        ' GetString throws on NULL or on a column that is not there. In that case
                        ' note becomes "" and pagamento becomes "0".
                        Try
                            note = tablereader.GetString(6)
                        Catch
                            note = ""
                        End Try
                        Try
                            pagamento = tablereader.GetString(7)
                        Catch
                            pagamento = "0"
                        End Try

                        ' Values are joined with ; and are not quoted, so a ; inside a note or
                        ' name is written as is and reads as an extra field separator.
                        outstr = ("1;" & doc2 & ";" & cliente & ";" & data & ";" & note & ";" & pagamento & ";" & descliente & ";")
                        myWriter2.WriteLine(outstr)
                    End While
                    Myconftp.Close()
                    'END

                    tableftp = "oc_corpo"
                    strASql = "SELECT * FROM " & tableftp & " where rifdoc=?"
                    Myconftp.Open()

                    fcomando = New Odbc.OdbcCommand(strASql, Myconftp)
                    fcomando.Parameters.AddWithValue("@rifdoc", If(doc, ""))

                    tablereader = fcomando.ExecuteReader

                    ' Each order line becomes
                    ' 2;rifdoc;cliente;prodotto;descrizione;quantita;prezzo;sconto;timestamp;pathfox;customer
                    ' name; and column 5 of oc_corpo is not written to the file.
                    While tablereader.Read = True
                        Label5.Text = doc2
                        Application.DoEvents()
                        doc2 = tablereader.GetString(1)
                        cliente = tablereader.GetString(2)
                        prodotto = tablereader.GetString(3)
                        quantita = tablereader.GetString(6)
                        prezzo = tablereader.GetString(7)
                        sconto = tablereader.GetString(8)
                        descrizione = tablereader.GetString(4)
                        ' DateTime.Now is turned into text with the current culture's format, so
                        ' the layout of the timestamp field follows the PC's regional settings.
                        outstr = ("2;" & doc2 & ";" & cliente & ";" & prodotto & ";" & descrizione & ";" & quantita & ";" & prezzo & ";" & sconto & ";" & System.DateTime.Now & ";" & pathfox & ";" & descliente & ";")
                        myWriter2.WriteLine(outstr)
                    End While
                    Myconftp.Close()

                    ' Closing the writer flushes its buffer and closes the FTP request stream,
                    ' which ends the data transfer; the flag update comes only after this point.
                    myWriter2.Close()
                    '-----------------IMPOSTO FLAG EXPORT-------------------------
                    tableftp = "oc_testata"
                    Myconftp = New OdbcConnection
                    Myconftp.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & server & ";Database=" & database & ";User=" & username & ";Password=" & pass & ";Option=3;"
                    ' The update marks every oc_testata row with this rifdoc. cntrow2 holds the
                    ' count of changed rows but is not checked, so zero matches passes without
                    ' notice.
                    strASql = "update " & tableftp & " SET export='SI' where rifdoc=?"
                    Myconftp.Open()

                    fcomando = New Odbc.OdbcCommand(strASql, Myconftp)
                    fcomando.Parameters.AddWithValue("@rifdoc", If(doc, ""))
                    Dim cntrow2 As Integer

                    cntrow2 = fcomando.ExecuteNonQuery()
                    Myconftp.Close()
                    Label5.Text = "Imposto Flag Esportato..."
                    Application.DoEvents()

                    '-----------------END-------------------
                Next
                Label5.Text = "Invio Ordini Effettuato con successo!!!"
                Application.DoEvents()
                MsgBox("Invio Ordini Effettuato con successo!!!", MsgBoxStyle.Information)
                Panel2.Visible = False
                '-----------------------------------------

                Button1_Click(sender, e)
            End If
        Catch ex As Exception
            ' Any exception from the loop lands here: the message is shown, the panel is hidden
            ' and the grid is reloaded, so flags set before the failure become visible.
            MsgBox("Errore:" & ex.Message, MsgBoxStyle.Critical)
            Panel2.Visible = False
            Button1_Click(sender, e)

        End Try
        Exit Sub


    End Sub

    ''' <summary>
    ''' Shows the lines of the selected order in DataGridView1 inside Panel1. The row is taken from
    ''' Ts_label1, which RowEnter set, rather than from e.RowIndex. Cell 1 gives the rifdoc to query
    ''' and cell 5 the total shown in Label6.
    ''' </summary>
    Private Sub DataGridView2_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView2.CellMouseDoubleClick
        Dim a As Integer
        a = Val(Ts_label1.Text)
        Dim doc As String
        Dim totale As Object

        doc = DataGridView2.Rows(a).Cells(1).Value
        totale = DataGridView2.Rows(a).Cells(5).Value
        Dim MyConst2 As OdbcConnection
        Dim strasql As String
        Dim MyCmd As OdbcCommand
        Dim MyRead As OdbcDataReader
        Dim magazzino, cliente, sconto, confezione, quantita, prodotto, descrizione, prezzo As String

        ' The line grid is cleared before the query. Panel1 is made visible only inside the read
        ' loop, so an order with no lines never opens it.
        DataGridView1.Rows.Clear()

        Try
                    Dim table As String
                    Dim server As String
                    Dim database As String
                    Dim username As String
                    Dim pass As String

                    table = "oc_corpo"
                    server = Configurazione.CONFIG("10")
                    database = Configurazione.CONFIG("11")
                    username = Configurazione.CONFIG("13")
                    pass = Configurazione.CONFIG("14")


                    MyConst2 = New OdbcConnection
                    MyConst2.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & server & ";Database=" & database & ";User=" & username & ";Password=" & pass & ";Option=3;"
                    strasql = "SELECT * FROM " & table & " where rifdoc=?"
                    MyConst2.Open()
                    MyCmd = New Odbc.OdbcCommand(strasql, MyConst2)
                    MyCmd.Parameters.AddWithValue("@rifdoc", If(doc, ""))
                    MyRead = MyCmd.ExecuteReader
                    ' A NULL in any of columns 2 to 9 makes GetString throw. The empty Catch then
                    ' ends the fill silently and keeps the rows already added.
                    While MyRead.Read = True
                        cliente = MyRead.GetString(2)
                        prodotto = MyRead.GetString(3)
                        descrizione = MyRead.GetString(4)
                        confezione = MyRead.GetString(5)
                        quantita = MyRead.GetString(6)
                        prezzo = MyRead.GetString(7)
                        sconto = MyRead.GetString(8)
                        magazzino = MyRead.GetString(9)
                        DataGridView1.Rows.Add(cliente, prodotto, descrizione, confezione, quantita, prezzo, sconto, magazzino)

                        Label1.Text = doc
                        Label6.Text = totale

                        Panel1.Visible = True
                    End While
                    MyConst2.Close()

                    '---------------------------------------------------------------------------------------------------------------------
                Catch ex As Exception

                End Try

    End Sub

    ''' <summary>
    ''' RowEnter fires whenever the current row changes, including when Button22 or Button5 set
    ''' CurrentCell. The index is stored as text for the handlers that read it back with Val.
    ''' </summary>
    Private Sub DataGridView2_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.RowEnter
        Dim a As Integer
        a = e.RowIndex
        Ts_label1.Text = a
    End Sub

    ''' <summary>
    ''' Fills DataGridView2 from oc_testata. Label23 picks the scope: 'Cliente:' filters by the code
    ''' in Label24, and 'Tutti:' takes all rows. CheckBox1 further limits the list to export='NO'.
    ''' The four If blocks select exactly one of four queries. With any other Label23 text, stsql
    ''' stays unset and the command fails into the Catch.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '-------------------CARICO DA TABELLA STORICO---------------------------
        Dim MyCon As OdbcConnection
        Dim MyCon2 As OdbcConnection
        Dim stsql As String
        Dim numero As String
        Dim conto As String
        Dim rifdoc As String
        Dim vcliente As String
        Dim Table, Server, DataBase, Username, Pass As String
        Dim data As String
        Dim vexport As String
        Dim totale As String
        Dim mycommand2 As OdbcCommand
        Dim myReader2 As OdbcDataReader

        Try
            ' The grid is cleared first, so a load that fails midway leaves only the rows added
            ' before the failure.
            DataGridView2.Rows.Clear()
            Table = "oc_testata"
            Server = Configurazione.CONFIG("10")
            DataBase = Configurazione.CONFIG("11")
            Username = Configurazione.CONFIG("13")
            Pass = Configurazione.CONFIG("14")

            MyCon2 = New OdbcConnection()
            MyCon = New OdbcConnection
            MyCon.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & Server & ";Database=" & DataBase & ";User=" & Username & ";Password=" & Pass & ";Option=3;"
            conto = Label24.Text

            If Label23.Text = "Cliente:" Then
                If Not CheckBox1.Checked Then
                    stsql = "SELECT * FROM " & Table & " where cliente = ?"

                End If
            End If
            If Label23.Text = "Cliente:" Then
                If CheckBox1.Checked Then
                    stsql = "SELECT * FROM " & Table & " where export ='NO' and cliente = ?"

                End If
            End If
            '------------------------------STATO------------------------
            If Label23.Text = "Tutti:" Then
                If Not CheckBox1.Checked Then
                    stsql = "SELECT * FROM " & Table

                End If
            End If
            If Label23.Text = "Tutti:" Then
                If CheckBox1.Checked Then
                    stsql = "SELECT * FROM " & Table & " where export ='NO' "

                End If
            End If
            MyCon.Open()

            mycommand2 = New OdbcCommand(stsql, MyCon)
            ' The parameter is added only in the 'Cliente:' case, which matches the single ? that
            ' only those two queries contain.
            If Label23.Text = "Cliente:" Then
                mycommand2.Parameters.AddWithValue("@cliente", conto)
            End If
            myReader2 = mycommand2.ExecuteReader
            ' For each header, the customer name is looked up in CLIENTI by code. Columns 3 to 5
            ' are read after the lookup, still from the same current header row.
            While myReader2.Read
                numero = myReader2.GetString(0)
                rifdoc = myReader2.GetString(1)
                conto = myReader2.GetString(2)
                mycommand2 = New OdbcCommand(stsql, MyCon)
                MyCon2.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & Server & ";Database=" & DataBase & ";User=" & Username & ";Password=" & Pass & ";Option=3;"
                stsql = "SELECT * FROM CLIENTI where CKY_CNT=?"
                MyCon2.Open()
                ' The lookup runs on MyCon2, since myReader2 is still reading from MyCon.
                Dim acttable As OdbcCommand = New Odbc.OdbcCommand(stsql, MyCon2)
                acttable.Parameters.AddWithValue("@cky_cnt", conto)
                Dim tablereader As OdbcDataReader = acttable.ExecuteReader
                ' vcliente keeps the last matching name. When a code has no CLIENTI row, the name
                ' from the previous header stays in place, or Nothing on the first header.
                While tablereader.Read = True

                    vcliente = tablereader.GetString(2)

                End While


                MyCon2.Close()

                data = myReader2.GetString(3)
                totale = myReader2.GetString(4)
                vexport = myReader2.GetString(5)
                DataGridView2.Rows.Add(numero, rifdoc, conto, vcliente, data, totale, vexport)

            End While
            MyCon.Close()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)


        End Try
    End Sub

    ''' <summary>
    ''' Toggling the 'not sent only' filter reloads at once, keeping the current Label23 and Label24
    ''' scope.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Button1_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Emails C:\telreTo\export\ordini.csv as an attachment over SMTP. The sender, SMTP host,
    ''' subject, body and recipient come from columns 9 to 13 of the Config table in the Jet
    ''' database. If Config holds several rows, the last one read wins.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim mypath, user, password, email_to, subject, smtp, comment, fromemail, subject2, smtpuser, smtppassword, pop3, a As String


        ' If Config has no rows these values stay empty, MailAddress rejects the empty sender, and
        ' the Catch reports the failure.
        fromemail = ""
        smtp = ""
        email_to = ""
        subject2 = ""
        comment = ""


        Try

            Dim Table2 As String
            Dim mycom_conf As OleDbCommand
            Dim myconf_conf As OleDbConnection
            Dim myread_conf As OleDbDataReader
            Dim pathdb As String
            Dim strasql_conf As String

            'Valorizzo
            Table2 = "Config"
            pathdb = "C:\telreTo\db.mdb"


            myconf_conf = New OleDbConnection
            myconf_conf.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\telreTo\db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            strasql_conf = "SELECT * FROM " & Table2
            myconf_conf.Open()
            mycom_conf = New OleDbCommand(strasql_conf, myconf_conf)
            myread_conf = mycom_conf.ExecuteReader


            While myread_conf.Read = True
                a = myread_conf.GetString(1)
                subject = myread_conf.GetString(2)
                mypath = myread_conf.GetString(3)
                user = myread_conf.GetString(4)
                password = myread_conf.GetString(5)
                pop3 = myread_conf.GetString(6)
                smtpuser = myread_conf.GetString(7)
                smtppassword = myread_conf.GetString(8)
                fromemail = myread_conf.GetString(9)
                smtp = myread_conf.GetString(10)
                subject2 = myread_conf.GetString(11)
                comment = myread_conf.GetString(12)
                email_to = myread_conf.GetString(13)
            End While
            myconf_conf.Close()


            Dim message As New System.Net.Mail.MailMessage()
            message.From = New System.Net.Mail.MailAddress(fromemail)  'email from
            message.To.Add(email_to) 'email to
            message.Subject = subject2
            message.Priority = System.Net.Mail.MailPriority.Normal
            message.Body = comment
            ' SmtpClient receives only the host name, so it uses the default SMTP port, and no
            ' credentials are set on it here.
            Dim mailClient As New SmtpClient(smtp)
            ' The Attachment constructor opens the file immediately, so a missing export file
            ' fails at this line before anything is sent.
            Dim at As New System.Net.Mail.Attachment("C:\telreTo\export\ordini.csv")
            message.Attachments.Add(at)
            mailClient.Send(message)
            message.Dispose()
            MsgBox("E-mail Inviata Correttamente a :" & email_to, MsgBoxStyle.Information)
        Catch
            MsgBox("Invio E-mail Fallito :", MsgBoxStyle.Critical)
        End Try


    End Sub

    ''' <summary>
    ''' Deletes the selected order's header rows from oc_testata after confirmation; this statement
    ''' changes only oc_testata. The row comes from Ts_label1. An index outside the grid throws
    ''' inside the Try and shows the same 'not allowed' message as a database error.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim a As Integer
        Dim doc As String

        a = Val(Ts_label1.Text)

        '--------------------------------------------------------------------------------------------------------------------------------
        Try
            doc = DataGridView2.Rows(a).Cells(1).Value
            Dim mydialog As New MsgBoxResult
            mydialog = MsgBox("Hai scelto di Eliminare la riga dello storico...Continuare?", MsgBoxStyle.YesNo)
            If (mydialog = MsgBoxResult.Yes) Then
                Dim a1 As Integer
                Dim database, server, usertestata, passtestata, table As String
                Dim MyCon As OdbcConnection
                Dim Myconf As OdbcCommand
                Dim intestazione As String


                table = "oc_testata"

                server = Configurazione.CONFIG("10")
                database = Configurazione.CONFIG("11")
                usertestata = Configurazione.CONFIG("13")
                passtestata = Configurazione.CONFIG("14")


                MyCon = New OdbcConnection
                MyCon.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & server & ";Database=" & database & ";User=" & usertestata & ";Password=" & passtestata & ";Option=3;"
                intestazione = "DELETE FROM " & table & " where rifdoc = ?"
                MyCon.Open()

                Myconf = New Odbc.OdbcCommand(intestazione, MyCon)
                Myconf.Parameters.AddWithValue("@rifdoc", If(doc, ""))
                a1 = Myconf.ExecuteNonQuery
                MyCon.Close()
                MsgBox("Operazione di Cancellazione eseguita correttamente", MsgBoxStyle.Information)
                ' Reloading removes the deleted order from the grid.
                Button1_Click(sender, e)

            End If
        Catch
            MsgBox("Operazione Delete non Consentita", MsgBoxStyle.Exclamation)
        End Try
        '----------------------------------------------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Panel1 closes by double-clicking the panel itself, double-clicking a line in DataGridView1,
    ''' or pressing Button6.
    ''' </summary>
    Private Sub Panel1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDoubleClick
        Panel1.Visible = False
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub DataGridView1_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDoubleClick
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Appends the selected order's warehouse-2 lines to ord2.csv on the warehouse FTP server, then
    ''' sets export='SI'. Every database step here uses the Jet database. Config is read with a
    ''' column mapping different from Button2_Click: columns 6 to 8 give the server, user and
    ''' password. The remote file is not deleted first, so each send adds to whatever ord2.csv
    ''' already holds.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        '----------------------INVIO FTP A TUTTI I CLIENTI DI QUESTO DOCUMENTO -----------------------------
        Dim Table2 As String
        Dim mycom_conf As OleDbCommand
        Dim myconf_conf As OleDbConnection
        Dim myread_conf As OleDbDataReader
        Dim pathdb As String
        Dim strasql_conf As String
        Dim mypath, user, password, smtp, servermagazzino, usernamemagazzino, passwordmagazzino, a As String

        Try


            'Valorizzo
            Table2 = "Config"
            pathdb = "C:\telreTo\db.mdb"


            myconf_conf = New OleDbConnection
            myconf_conf.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\telreTo\db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            strasql_conf = "SELECT * FROM " & Table2
            myconf_conf.Open()
            mycom_conf = New OleDbCommand(strasql_conf, myconf_conf)
            myread_conf = mycom_conf.ExecuteReader


            ' When Config has several rows, the last one read wins.
            While myread_conf.Read = True
                a = myread_conf.GetString(1)
                smtp = myread_conf.GetString(2)
                mypath = myread_conf.GetString(3)
                user = myread_conf.GetString(4)
                password = myread_conf.GetString(5)
                servermagazzino = myread_conf.GetString(6)
                usernamemagazzino = myread_conf.GetString(7)
                passwordmagazzino = myread_conf.GetString(8)
            End While
            myconf_conf.Close()

            '------------------------------------------------------------------------------------------------------
            Dim doc As String
            Dim cntrow As Integer
            Dim i As Integer
            Dim credential As NetworkCredential
            Dim outstr As String

            '---------------LETTURA CAMPI
            Dim vcliente As String
            Dim data As String
            Dim doc2 As String
            Dim articolo As String
            Dim vqta As String
            Dim colli As String
            Dim riga As String
            Dim note As String


            i = Val(Ts_label1.Text)
            ' The order key is taken from cell 0 of the row in Ts_label1. vcliente is first set
            ' from cell 5, and the read loop below overwrites it.
            doc = DataGridView2.Rows(i).Cells(0).Value

            vcliente = DataGridView2.Rows(i).Cells(5).Value

            credential = New NetworkCredential(usernamemagazzino, passwordmagazzino)

            Dim requestFile As System.Net.WebRequest = WebRequest.Create(New Uri("ftp://" & servermagazzino & "/ord2.csv"))
            requestFile.Credentials = credential
            requestFile.Method = WebRequestMethods.Ftp.AppendFile

            Dim ftpStream As System.IO.Stream = requestFile.GetRequestStream()
            Dim myWriter2 As New System.IO.StreamWriter(ftpStream, System.Text.Encoding.ASCII)


            Table2 = "oc_corpo"
            pathdb = "C:\telreTo\db.mdb"



            myconf_conf = New OleDbConnection
            myconf_conf.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\telreTo\db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            ' OleDb also binds ? by position. The inner join keeps only lines whose CLIENTE has a
            ' CLIENTI row with that CODICE and whose magazzino equals '2'.
            strasql_conf = "SELECT * FROM " & Table2 & " AS A INNER JOIN CLIENTI AS B ON A.CLIENTE = B.CODICE where rifdoc=? and magazzino='2'"
            myconf_conf.Open()
            mycom_conf = New OleDbCommand(strasql_conf, myconf_conf)
            mycom_conf.Parameters.AddWithValue("@rifdoc", If(doc, ""))
            myread_conf = mycom_conf.ExecuteReader

            ' GetString indexes count across A's columns followed by B's, so adding or removing a
            ' column in either table shifts which value each index reads.
            While myread_conf.Read = True
                doc2 = myread_conf.GetString(2)
                articolo = myread_conf.GetString(3)
                vqta = myread_conf.GetString(5)
                colli = myread_conf.GetString(6)
                vcliente = myread_conf.GetString(7)
                data = myread_conf.GetString(8)
                riga = myread_conf.GetString(19)
                ' Mid(doc2, 5, 5) takes characters 5 to 9, counted from 1. For example, ORD-12345X
                ' gives 12345, and a doc2 shorter than 5 characters gives an empty field.
                outstr = (riga & ";" & articolo & ";" & vqta & ";" & vcliente & ";" & System.DateTime.Now & ";" & data & ";" & note & ";" & Label24.Text & ";" & Mid(doc2, 5, 5) & ";")
                myWriter2.WriteLine(outstr)
            End While
            myconf_conf.Close()
            myWriter2.Close()
            '-----------------END-------------------
            '-----------------IMPOSTO FLAG EXPORT-------------------------
            myconf_conf = New OleDbConnection
            Table2 = "oc_testata"
            myconf_conf.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\telreTo\db.mdb;Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            ' This update goes to oc_testata in the Jet database, not to the ODBC source that
            ' Button1_Click lists from.
            strasql_conf = "update " & Table2 & " SET export='SI' where rifdoc=?"
            myconf_conf.Open()

            mycom_conf = New OleDbCommand(strasql_conf, myconf_conf)
            mycom_conf.Parameters.AddWithValue("@rifdoc", If(doc, ""))

            cntrow = mycom_conf.ExecuteNonQuery
            myconf_conf.Close()
            MsgBox("FILE magazzino 2 inviato")
            Button1_Click(sender, e)
        Catch
            ' Any failure, whether in the Config read, FTP, query or update, shows this same
            ' message.
            MsgBox("Problema di Connessione")
        End Try
        '--------------------------------------------------------
    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

    End Sub

    ''' <summary>
    ''' Moves the selection one row up and scrolls that row to the top of the view. For example,
    ''' current row 3 selects row 2. Setting CurrentCell raises RowEnter, which keeps Ts_label1 in
    ''' step for the other handlers.
    ''' </summary>
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        Dim i As Integer
        ' assegno il valore di i al valore dell'indice di riga della cella corrente.

        i = Me.DataGridView2.CurrentCell.RowIndex

        ' se i è uguale a zero (abbiamo raggiunto il limite) esco

        If i < 1 Then

            Exit Sub

        Else

            ' Altrimenti posiziona la colonna e la riga della cella

            ' corrente all'indice i-1 (tutto questo sulla prima colonna)

            With Me.DataGridView2

                .CurrentCell = .Rows(i - 1).Cells(0)

                .FirstDisplayedScrollingRowIndex = i - 1

            End With

        End If

    End Sub

    ''' <summary>
    ''' Moves the selection one row down and scrolls it to the top. The limit is Rows.Count - 1:
    ''' with 5 rows, row 3 can move to row 4, the last row, which is the empty entry row. From row 4
    ''' nothing happens.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim min As Integer
        Dim max As Integer
        min = DataGridView2.CurrentCell.RowIndex
        max = DataGridView2.Rows.Count - 1

        If min < DataGridView2.Rows.Count - 1 Then

            With Me.DataGridView2

                .CurrentCell = .Rows(min + 1).Cells(0)

                .FirstDisplayedScrollingRowIndex = min + 1

            End With

        End If

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Panel1.Visible = False
    End Sub

    ''' <summary>
    ''' Sets export='NO' for the selected order after confirmation, so a load with CheckBox1 checked
    ''' lists it again and the next FTP send uploads it. The grid is reloaded on success, and any
    ''' error shows the same message text as the delete handler.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim a As Integer
        Dim rif As String
        '-----------------------RECUPERO DOC SELEZIONATO-----------------------------------------------
        a = Val(Ts_label1.Text)

        '--------------------------------------------------------------------------------------------------------------------------------
        Try
            rif = DataGridView2.Rows(a).Cells(1).Value
            Dim mydialog As New MsgBoxResult
            mydialog = MsgBox("Hai scelto di cambiare lo stato del Documento. Lo stesso verrà impostato come EXPORT=NO e verrà inviato nella prossima esportazione. Vuoi procedere?", MsgBoxStyle.YesNo)
            If (mydialog = MsgBoxResult.Yes) Then
                Dim a1 As Integer
                Dim database, server, usertestata, passtestata, table As String
                Dim MyCon As OdbcConnection
                Dim Myconf As OdbcCommand
                Dim intestazione As String

                table = "oc_testata"

                server = Configurazione.CONFIG("10")
                database = Configurazione.CONFIG("11")
                usertestata = Configurazione.CONFIG("13")
                passtestata = Configurazione.CONFIG("14")
                MyCon = New OdbcConnection
                MyCon.ConnectionString = "Driver={MySQL ODBC 3.51 Driver};Server=" & server & ";Database=" & database & ";User=" & usertestata & ";Password=" & passtestata & ";Option=3;"
                intestazione = "update " & table & " SET export='NO' where rifdoc=?"
                MyCon.Open()

                Myconf = New Odbc.OdbcCommand(intestazione, MyCon)
                Myconf.Parameters.AddWithValue("@rifdoc", If(rif, ""))

                a1 = Myconf.ExecuteNonQuery
                MyCon.Close()
                Button1_Click(sender, e)


            End If
        Catch
            MsgBox("Operazione Delete non Consentita", MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Class
