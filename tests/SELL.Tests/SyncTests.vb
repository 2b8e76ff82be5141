Imports System.IO.Compression

''' <summary>The import screen: the archives and the photos.</summary>
Public Class SyncTests

    ''' <summary>
    ''' entries alternate entry name and text. The old zip is deleted first because
    ''' ZipArchiveMode.Create cannot open an existing file. An odd count would read past the array's
    ''' end.
    ''' </summary>
    Private Shared Sub PutZip(name As String, ParamArray entries() As String)
        Dim path = IO.Path.Combine(FtpRoot, "import", name)
        IO.File.Delete(path)
        Using zip = ZipFile.Open(path, ZipArchiveMode.Create)
            For i = 0 To entries.Length - 1 Step 2
                Using w As New IO.StreamWriter(zip.CreateEntry(entries(i)).Open())
                    w.Write(entries(i + 1))
                End Using
            Next
        End Using
    End Sub

    Private Shared Sub PutArchives()
        For Each name In {"arti", "arti_listini", "alias", "ananatart", "prez", "rudt", "pico", "artp_qta", "scad_d", "scad_m",
                          "ordc_d", "vidcd", "pico_vid", "artm_for", "ordf_d", "artp_ordi", "artm_vid", "vidad", "tpagam_anapag"}
            ' The quoted field holds a comma, so the load must keep "Pasta, di semola" as one
            ' value, as the update test checks.
            PutZip(name & ".zip", "imp_" & name & ".csv", "A001,""Pasta, di semola""" & vbLf & "A002,Olio" & vbLf)
        Next
        PutZip("anamer.zip", "imp_anamer.csv", "1,01,,Alimentari" & vbLf & "1,0101,01,Pasta" & vbLf)
    End Sub

    <Fact>
    Public Sub UpdateDownloadsExtractsAndLoadsEveryArchive()
        Catalogue()
        ' This stale row must be gone after the update, which shows each table is replaced rather
        ' than added to.
        Sql("INSERT INTO IMP_arti VALUES ('OLD','stale')")
        PutArchives()
        OnUi(Sub()
                 Dim f = Show(Forms.sync)
                 Click(f.Button3)
                 Assert.Equal("Aggiornamento Eseguito con SUCCESSO!!!", f.Label3.Text)
                 Assert.Empty(Messages)
             End Sub)
        Assert.Equal("A001 Pasta, di semola|A002 Olio", Sql("SELECT GROUP_CONCAT(CONCAT_WS(' ',CKY_ART,CDS_ART) ORDER BY CKY_ART SEPARATOR '|') FROM IMP_arti"))
        Assert.Equal("01 Alimentari|0101 Pasta", Sql("SELECT GROUP_CONCAT(CONCAT_WS(' ',CKY_MERC,CDS_MERC) ORDER BY CKY_MERC SEPARATOR '|') FROM IMP_ANAMER"))
    End Sub

    ''' <summary>An archive whose zip lacks its file keeps its rows, the others load, and the screen says so.</summary>
    <Fact>
    Public Sub UpdateKeepsAnArchiveThatFailsToLoadAndSaysSo()
        Catalogue()
        Sql("DELETE FROM IMP_alias")
        Sql("INSERT INTO IMP_alias VALUES ('OLD','kept')")
        PutArchives()
        ' The entry is named alias.csv, so extraction leaves no imp_alias.csv for the loader to
        ' find.
        PutZip("alias.zip", "alias.csv", "A001,8001" & vbLf)
        ' A copy extracted by an earlier test would otherwise still be read, hiding the missing
        ' file.
        IO.File.Delete(IO.Path.Combine(Run, "import", "imp_alias.csv"))
        OnUi(Sub()
                 Dim f = Show(Forms.sync)
                 Click(f.Button3)
                 ' The expected error text ends with a space.
                 Assert.Equal("Aggiornamento Eseguito con ERRORI!!! ", f.Label3.Text)
                 Assert.Contains("imp_alias.csv", Messages.Single())
             End Sub)
        ' IMP_alias still holds only its old row, so a failed load leaves that table as it was.
        Assert.Equal("OLD kept", Sql("SELECT GROUP_CONCAT(CONCAT_WS(' ',CKY_ART,CSG_ART_ALT)) FROM IMP_alias"))
        Assert.Equal("01 Alimentari|0101 Pasta", Sql("SELECT GROUP_CONCAT(CONCAT_WS(' ',CKY_MERC,CDS_MERC) ORDER BY CKY_MERC SEPARATOR '|') FROM IMP_ANAMER"))
    End Sub

    <Fact>
    Public Sub PhotosAreExtractedIntoFotoButNothingOutsideIt()
        Dim outside = IO.Path.Combine(Run, "evil.txt")
        IO.File.Delete(outside)
        IO.File.Delete(IO.Path.Combine(Run, "foto", "8009.jpg"))
        ' The second entry's path climbs out of foto into run/, where the test then checks no file
        ' appears.
        PutZip("foto.zip", "8009.jpg", "jpeg", "../evil.txt", "x")
        OnUi(Sub()
                 Click(Show(Forms.sync).Button4)
             End Sub)
        Assert.Equal("jpeg", IO.File.ReadAllText(IO.Path.Combine(Run, "foto", "8009.jpg")))
        Assert.False(IO.File.Exists(outside))
    End Sub
End Class
