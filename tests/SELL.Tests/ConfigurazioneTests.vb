''' <summary>The settings screen: open, save, update the archives and the scripts.</summary>
Public Class ConfigurazioneTests

    Private Shared Function Columns() As String
        Return CStr(Sql("SELECT GROUP_CONCAT(COLUMN_NAME ORDER BY ORDINAL_POSITION) FROM information_schema.COLUMNS WHERE TABLE_SCHEMA='IMP_RP' AND TABLE_NAME='config'"))
    End Function

    ''' <summary>Runs body with config set aside, then puts the stored settings back.</summary>
    Private Shared Sub WithoutConfig(body As Action)
        ' Renaming keeps the stored row intact while the body runs against no config table, or
        ' against one it creates itself.
        Sql("RENAME TABLE config TO config_bak")
        Try
            body()
        Finally
            ' Whatever config the body created is dropped first, because the rename back cannot go
            ' ahead while a table of that name exists; IF EXISTS covers a body that created none.
            Sql("DROP TABLE IF EXISTS config")
            Sql("RENAME TABLE config_bak TO config")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the host, the schema and the two credential boxes for the tests that click Button1
    ''' with config set aside.
    ''' </summary>
    Private Shared Sub Login(f As Global.SELL.Configurazione)
        f.TextBox1.Text = "localhost"
        f.TextBox14.Text = "IMP_RP"
        f.TextBox4.Text = "root"
        f.TextBox2.Text = "root"
    End Sub

    Private Shared Function Connected() As String
        ' A connection just closed, such as the previous read's, still counts for a moment: read until two reads agree.
        Dim last As String, count As String = Nothing
        ' count starts as Nothing, so the first read is only compared against that, and a second
        ' read follows whenever the first returns a value.
        Do
            last = count
            Threading.Thread.Sleep(200)
            count = CStr(Sql("SELECT VARIABLE_VALUE FROM information_schema.GLOBAL_STATUS WHERE VARIABLE_NAME='THREADS_CONNECTED'"))
        Loop Until count = last
        Return count
    End Function

    <Fact>
    Public Sub OpenShowsTheStoredSettings()
        OnUi(Sub()
                 ' Finalizing leftovers from earlier tests before the baseline keeps their release
                 ' from landing between the two counts.
                 GC.Collect()
                 GC.WaitForPendingFinalizers()
                 Dim before = Connected()
                 Dim f = Show(Forms.Configurazione)
                 Assert.Equal({"2025", "localhost", "IMP_RP", "127.0.0.1:2121", "export", "IMP", "NO"},
                              {f.ComboBox6.Text, f.TextBox1.Text, f.TextBox14.Text, f.TextBox5.Text, f.TextBox13.Text, f.TextBox15.Text, f.ComboBox4.Text})
                 ' Reading a setting, as every screen does, leaves no connection open.
                 Assert.Equal("2025 localhost", f.CONFIG("1") & " " & f.CONFIG("10"))
                 Assert.Equal(before, Connected())
             End Sub)
    End Sub

    ''' <summary>
    ''' Started on its own, as Sub Main does: a save that fails (a company code longer than its
    ''' column) shows its error and keeps the stored row and the screen; Salva then shows its
    ''' message and the program ends.
    ''' </summary>
    <Fact>
    Public Sub SaveReplacesTheSettingsRow()
        ' kept carries the count and the company code read between the two saves out of the timer
        ' handler, to be checked once Main has returned.
        Dim kept As Object = Nothing
        Try
            OnUi(Sub()
                     ' Main shows this screen with ShowDialog, which blocks until the screen
                     ' closes, so the edits come from a timer that ticks inside the dialog's
                     ' message loop.
                     Dim salva As New Timer With {.Interval = 100}
                     AddHandler salva.Tick, Sub()
                                                If Not Forms.Configurazione.Visible Then Return
                                                salva.Stop()
                                                Forms.Configurazione.TextBox8.Text = "ordini@example.it"
                                                ' IMPX is the over-long company code, so this first
                                                ' save fails and the row read into kept should still
                                                ' be the stored one.
                                                Forms.Configurazione.TextBox15.Text = "IMPX"
                                                Click(Forms.Configurazione.Button12)
                                                kept = Sql("SELECT CONCAT_WS(' ',COUNT(*),MAX(siglazie)) FROM config")
                                                Forms.Configurazione.TextBox15.Text = "IMP"
                                                Click(Forms.Configurazione.Button12)
                                            End Sub
                     salva.Start()
                     Global.SELL.Program.Main({"Configurazione"})
                     Assert.Equal(2, Messages.Count)
                     Assert.Contains("siglazie", Messages(0))
                     Assert.Equal("Parametri Correttamente Modificati", Messages(1))
                 End Sub)
            ' One row with siglazie still IMP shows that the failed save left the stored row as it
            ' was.
            Assert.Equal("1 IMP", kept)
            ' After the successful save, the single row holds the typed sender address, while the
            ' FTP server, company code and disponibili keep their stored values.
            Assert.Equal("1 ordini@example.it 127.0.0.1:2121 IMP NO", Sql("SELECT CONCAT_WS(' ',COUNT(*),MAX(mittente_mail),MAX(server_ftp),MAX(siglazie),MAX(disponibili)) FROM config"))
        Finally
            Sql("UPDATE config SET mittente_mail=NULL")
        End Try
    End Sub

    <Fact>
    Public Sub UpdateArchiviCreatesTheTableThatSaveFills()
        WithoutConfig(Sub()
                          OnUi(Sub()
                                   Dim f = Show(Forms.Configurazione)
                                   Assert.Equal({"Operazione non Consentita"}, Messages)
                                   Login(f)
                                   Click(f.Button1)
                                   Assert.Equal("Tabella Creata con successo!!!", Messages.Last())
                                   f.TextBox15.Text = "IMP"
                                   f.ComboBox4.Text = "SI"
                                   Click(f.Button12)
                                   Assert.Equal("Parametri Correttamente Modificati", Messages.Last())
                               End Sub)
                          ' The created table ends in export_ftp, siglazie and disponibili in that
                          ' order, and the save filled the last two.
                          Assert.EndsWith("export_ftp,siglazie,disponibili", Columns())
                          Assert.Equal("IMP SI", Sql("SELECT CONCAT_WS(' ',siglazie,disponibili) FROM config"))
                      End Sub)
    End Sub

    <Fact>
    Public Sub UpdateArchiviAddsSiglazieToAnOldTable()
        WithoutConfig(Sub()
                          ' LIKE copies the stored table's structure; dropping its last two
                          ' columns leaves a table without them for Button1 to update.
                          Sql("CREATE TABLE config LIKE config_bak")
                          Sql("ALTER TABLE config DROP COLUMN siglazie, DROP COLUMN disponibili")
                          OnUi(Sub()
                                   Dim f = Show(Forms.Configurazione)
                                   Login(f)
                                   Click(f.Button1)
                                   ' Two messages arise in all, and the last one reports an update
                                   ' rather than a new table.
                                   Assert.Equal(2, Messages.Count)
                                   Assert.Equal("Archivio Aggiornata con successo!!!", Messages.Last())
                               End Sub)
                          ' The updated table ends in siglazie, so Button1 added that column back
                          ' but not disponibili.
                          Assert.EndsWith("export_ftp,siglazie", Columns())
                      End Sub)
    End Sub

    Private Shared Sub WaitFor(condition As Func(Of Boolean))
        Dim limit = Date.Now.AddSeconds(30)
        While Not condition()
            Assert.True(Date.Now < limit, "timed out")
            Threading.Thread.Sleep(200)
        End While
    End Sub

    <Fact>
    Public Sub BackupRestoreAndCreateArchivesRunTheirScripts()
        ' The dump is deleted first so that a file left by an earlier run cannot satisfy the wait
        ' for Button2.
        Dim dump = IO.Path.Combine(Run, "backup", "IMP_RP.sql")
        IO.File.Delete(dump)
        Catalogue()
        OnUi(Sub()
                 Dim f = Show(Forms.Configurazione)
                 Click(f.Button2)
                 ' The file counts as done only once it contains Dump completed, so a half-written
                 ' dump does not end the wait.
                 WaitFor(Function() IO.File.Exists(dump) AndAlso IO.File.ReadAllText(dump).Contains("Dump completed"))
                 ' ZZ is added after the dump, so its removal after Button3 shows the dump was
                 ' loaded back.
                 Sql("INSERT INTO clienti (CKY_CNT) VALUES ('ZZ')")
                 Click(f.Button3)
                 WaitFor(Function() Sql("SELECT CKY_CNT FROM clienti WHERE CKY_CNT='ZZ'") Is Nothing)
                 ' Dropping IMP_arti and waiting for it to reappear shows that Button4 creates the
                 ' archive tables again.
                 Sql("DROP TABLE IMP_arti")
                 Click(f.Button4)
                 WaitFor(Function() Sql("SELECT COUNT(*) FROM information_schema.TABLES WHERE TABLE_SCHEMA='IMP_RP' AND TABLE_NAME='imp_arti'").ToString() = "1")
                 Assert.Empty(Messages)
             End Sub)
    End Sub
End Class
