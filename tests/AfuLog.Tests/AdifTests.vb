''' <summary>
''' ADIF-Import (frmAdif) gegen den Export (frmADIFEx) und Loganhängen (frmAnhängen): gleiche Felder,
''' neue NR, Doppelte (Rufzeichen, Datum, Startzeit) werden ausgelassen.
''' </summary>
Public Class AdifTests
    ''' <summary>
    ''' Die Felder aller QSOs ohne NR, sortiert, zum Vergleich.
    ''' </summary>
    Private Function Felder(ByVal Tabelle As DataTable) As String()
        Return Tabelle.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray.Skip(1))).OrderBy(Function(s) s).ToArray()
    End Function

    Private Sub Leeren(ByVal Haupt As frmHaupt)
        Haupt.LogCon.Open()
        Haupt.Logcmd.CommandText = "delete from Daten"
        Haupt.Logcmd.ExecuteNonQuery()
        Haupt.LogCon.Close()
        Haupt.Anzeigen()
    End Sub

    <Fact>
    Public Sub AdifExportUndImport()
        Dim Haupt As frmHaupt = Anmelden()
        Dim Pfad As String = IO.Path.Combine(Werte.Ort, "Export.adi")
        Dim Titel As String = ""
        Dim Fehlerknopf As Boolean
        ' Das QSO mit "/P" ist das älteste, steht also in der Liste unten, in der Tabelle aber oben.
        Haupt.txtErweiterung.Text = "P"
        Haupt.txtName.Text = "Hans"
        Haupt.cboBetriebsart.Text = "BPSK31"
        Haupt.txtDok.Text = "D01"
        Haupt.txtLocator.Text = "JO62QM"
        Haupt.txtRSTan.Text = "599"
        Haupt.txtEndZeit.Text = "14:35:10"
        Eintragen("DL1ABC", "15.12.2026", "14:30:00")
        Haupt.chkan.Checked = True
        Haupt.txtBemerkung.Text = "Danke"
        Eintragen("F5XYZ", "15.12.2026", "15:00:00", "3650")
        Haupt.chkkeine.Checked = True
        Eintragen("G4ABC", "16.12.2026", "09:05:07", "144300")
        Dim Vorher As String() = Felder(Haupt.LogViev.Table)

        ' Im Dateidialog das Ziel, dann "Exportieren"; Wählen öffnet frmADIFEx.
        Dim Exportieren = Sub(Ziel As String, Wählen As Action)
                              Datei(Forms.frmADIFEx.SaveADFI, Ziel)
                              Dann(Sub(f)
                                       Forms.frmADIFEx.cmdExport.PerformClick()
                                       f.Close()
                                   End Sub)
                              Wählen()
                          End Sub
        Exportieren(Pfad, Sub() Haupt.mnuLogGe.PerformClick())

        Leeren(Haupt)
        Dim Importieren = Sub()
                              Datei(Forms.frmAdif.OpenAdif, Pfad)
                              Dann(Sub(f)
                                       Forms.frmAdif.cmdOK.PerformClick()
                                       Titel = f.Text
                                       Fehlerknopf = Forms.frmAdif.cmdFehler.Visible
                                       f.Close()
                                   End Sub)
                              Haupt.mnuADFIImport.PerformClick()
                          End Sub
        Importieren()
        Assert.Equal("Es wurden  3  Datensätze übernommen", Titel)
        Assert.Equal(Vorher, Felder(Haupt.LogViev.Table))
        Assert.False(Fehlerknopf)

        ' Noch einmal, dazu ein neues QSO zweimal und ein Satz mit einem Datum, das es nicht gibt: nur
        ' das neue QSO kommt hinzu, der falsche Satz steht in Fehler.log.
        IO.File.AppendAllText(Pfad, "<CALL:5>DK0XX<QSO_DATE:8>20261345<TIME_ON:4>1200<FREQ:6>14.070<EOR>" & vbCrLf &
                              "<CALL:5>DK0YY<QSO_DATE:8>20261216<TIME_ON:4>1200<FREQ:6>14.070<EOR>" & vbCrLf &
                              "<call:5>DK0YY<qso_date:8>20261216<time_on:6>120000<eor>" & vbCrLf)
        Importieren()
        Assert.Equal("Es wurden  1  Datensätze übernommen", Titel)
        Assert.Equal(4, Haupt.LogViev.Count)
        Assert.True(Fehlerknopf)
        Assert.StartsWith("<CALL:5>DK0XX<QSO_DATE:8>20261345", IO.File.ReadAllText(IO.Path.Combine(Werte.Ort, "Fehler.log")))

        ' Ein zweiter Export im selben Lauf, nun der von unten nach oben angeklickten Zeilen 2 bis 1,
        ' schreibt seine Datei.
        Dim Auszug As String = IO.Path.Combine(Werte.Ort, "Auszug.adi")
        Exportieren(Auszug, Sub()
                                Haupt.mnuLogau.PerformClick()
                                Klick(Haupt, 1) : Klick(Haupt, 0)
                            End Sub)
        Assert.Equal(3, IO.File.ReadAllText(Auszug).Split({"<EOR>"}, StringSplitOptions.None).Length)
        Beenden()
    End Sub

    <Fact>
    Public Sub LogbuchAnhaengen()
        Dim Haupt As frmHaupt = Anmelden()
        Dim Fremd As String = IO.Path.Combine(Werte.Ort, "Fremd.mdb")
        Dim Titel As String = ""
        Haupt.txtErweiterung.Text = "P"
        Haupt.txtName.Text = "Hans"
        Haupt.chkab.Checked = True
        Eintragen("DL1ABC")
        Eintragen("F5XYZ", "16.12.2026", "09:05:07", "3650")
        IO.File.Copy(IO.Path.Combine(Werte.Ort, "DL1TST.mdb"), Fremd)
        Dim Angehängt As String() = Felder(Haupt.LogViev.Table)
        Leeren(Haupt)
        ' Dasselbe Rufzeichen und Datum, aber eine andere Startzeit: kein Doppelter.
        Eintragen("DL1ABC", "15.12.2026", "14:31:00")
        Eintragen("G4ABC")
        Eintragen("OK1AB")
        Dim Eigen As String() = Felder(Haupt.LogViev.Table)

        Dim Anhängen = Sub()
                           Datei(Forms.frmAnhängen.OpenLog, Fremd)
                           Dann(Sub(f)
                                    Forms.frmAnhängen.cmdOK.PerformClick()
                                    Titel = f.Text
                                    f.Close()
                                End Sub)
                           Haupt.mnuLoganhängen.PerformClick()
                       End Sub
        Anhängen()
        Assert.Equal("Es wurden  2  Datensätze übernommen", Titel)
        Assert.Equal(Eigen.Concat(Angehängt).OrderBy(Function(s) s), Felder(Haupt.LogViev.Table))
        Assert.Equal(5, Haupt.LogViev.Table.Rows.Cast(Of DataRow).Select(Function(r) r("NR")).Distinct().Count())
        Anhängen()
        Assert.Equal("Es wurden  0  Datensätze übernommen", Titel)
        Assert.Equal(5, Haupt.LogViev.Count)
        Beenden()
    End Sub
End Class
