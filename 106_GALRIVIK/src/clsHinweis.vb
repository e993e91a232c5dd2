''' <summary>
''' Supplies German usage tips at random, never returning the same tip twice in a row. The
''' constructor fills a private list with fixed tip texts. getHinweis then draws random indexes from
''' one Random instance kept for the object's lifetime and remembers the last tip it returned. The
''' no-repeat rule therefore holds only across calls on the same instance, so callers must keep the
''' object between calls.
''' </summary>
Public Class clsHinweis
    ''' <summary>
    ''' Holds the tip texts in the order they are added; since selection is random, the order only
    ''' fixes each tip's index, not how often it appears. The list must hold at least two different
    ''' texts: with none, indexing throws, and with only one distinct text, every call after the
    ''' first loops without end.
    ''' </summary>
    Private m_Hinweise As New List(Of String)
    ''' <summary>
    ''' Created once per instance so that successive draws come from one sequence instead of a new
    ''' generator on every call.
    ''' </summary>
    Private m_random As New System.Random
    ''' <summary>
    ''' Remembers the text of the previous result; getHinweis compares by string value, so two
    ''' identical texts at different indexes would count as the same tip.
    ''' </summary>
    Private strLastHinweis As String = ""

    ''' <summary>
    ''' Returns a random tip that differs from the one returned by the previous call on this
    ''' instance, by drawing repeatedly until the text changes.
    ''' </summary>
    Public Function getHinweis(Optional ByVal Random As Boolean = True) As String
        ' Starting from the last tip guarantees the loop body runs at least once, so a fresh draw
        ' is always made.
        Dim strHinweis As String = strLastHinweis
        ' Each pass is an independent draw; with the 53 tips added by the constructor, a pass
        ' repeats the previous tip with a chance of 1 in 53, so the loop almost always ends after
        ' one or two passes.
        While (strHinweis = strLastHinweis)
            ' Next(Count) yields an index from 0 to Count - 1, for example 0 to 52 for the 53 tips
            ' here, so the index is always inside the list.
            strHinweis = m_Hinweise(m_random.Next(m_Hinweise.Count))
        End While
        ' Stored only after a different text has been found, so the next call excludes exactly
        ' this one.
        strLastHinweis = strHinweis
        Return strHinweis
    End Function

    ''' <summary>
    ''' Fills the tip pool; adding or removing an Add line changes the pool directly, because
    ''' getHinweis reads the list count on every call rather than keeping its own.
    ''' </summary>
    Public Sub New()
        ' The first tip added gets index 0; the list holds one entry per Add call, 53 in all.
        m_Hinweise.Add("Drücken Sie F4 und alle Titel im Warenkorb werden für die Weiterverarbeitung exportiert.")
        m_Hinweise.Add("Wenn Sie Artikel nicht erst in den Warenkorb verschieben wollen, können Sie in den Einstellungen auch einen direkten Export ohne Umweg über den Warenkorb konfigurieren.")
        m_Hinweise.Add("Drücken Sie Enter in der Detailansicht, wird der aktuell ausgewählte Artikel in den Warenkorb übernommen.")
        m_Hinweise.Add("Sie können Artikel auch einfach per Drag&Drop in den Warenkorb oder den Notizzettel legen. Einfach eine Zeile mit einem Linksklick festhalten und nach unten ziehen.")
        ' In a VB string literal a doubled quote yields one quote character, so the menu entry
        ' appears in quotation marks in the tip text.
        m_Hinweise.Add("Sie können den Warenkorb jederzeit auch in einem anderen Format(txt-Datei oder xml-Datei) exportieren. Dazu machen Sie einfach einen Rechtsklick auf einen Artikel im Warenkorb und wählen ""Warenkorb exportieren""")
        m_Hinweise.Add("Selbst wenn Sie den direkten Export nach LiBraS deaktiviert haben, können Sie einen Artikel über einen Rechtsklick auf die Artikelzeile exportieren lassen, ohne den Artikel in den Warenkorb zu legen")
        m_Hinweise.Add("Intelligentes Bestellen: In den Einstellungen finden Sie einige Optionen, die Ihnen helfen werden den optimalen Artikel zu finden. Preis, Lieferbarkeit und Rabatte der gefundenen Artikel werden bei Verfügbarkeit verglichen und auf Ihre Bedürfnisse angepasst. So erreichen Sie eine optimale Gewinnspanne.")
        m_Hinweise.Add("Sie stört die standardmäßig eingebelendete Spalte ""LfdNr"" (Laufende Nummer)? Machen Sie doch einfach einen Rechtsklick auf den Spaltenbezeichner und wählen Sie aus, welche Spalten eingeblendet werden sollen und welche nicht.")
        m_Hinweise.Add("Ein Doppelklick auf einen Artikel in der Spalten- oder Listenansicht bringt Sie direkt in die Detailansicht des ausgewählten Artikels. Dort können Sie alle Informationen einsehen.")
        ' This tip and the next share their opening question but differ afterwards, so the
        ' no-repeat comparison treats them as different and they can appear back to back.
        m_Hinweise.Add("Ihr Monitor ist zu klein bzw. die Maske zu groß? Die Filterleiste auf der rechten Seite kann bequem über einen Knopfdruck ausgeblendet werden.")
        m_Hinweise.Add("Ihr Monitor ist zu klein bzw. die Maske zu groß? Der Notizzettel und der Warenkorb kann bequem über einen Knopfdruck ein- und ausgeblendet werden.")
        m_Hinweise.Add("Beinahe alle Bestandteile von GALRIVIK können in ihrer Größe verschoben oder geändert werden. Das Aussehen des Mauszeigers gibt Ihnen Auskunft darüber, an welcher Stelle Sie die Bibliografie nach Ihren Wünschen verändern können")
        m_Hinweise.Add("Die Spaltenansicht gibt Ihnen eine grobe Übersicht, wie viele und welche Artikel bei den aktuell aktiven Lieferanten gefunden wurden.")
        m_Hinweise.Add("Die Detailansicht liefert Ihnen alle Informationen eines gefundenen Titels. Wenn möglich auch mit Bild, Video, Hör- oder Leseprobe.")
        m_Hinweise.Add("Ob ein Video, eine Hör- und/oder Leseprobe vorhanden ist, sehen Sie in der Detailansicht. Sie erkennen diese Medien an der Anzeige 'jetzt anhören', 'jetzt anschauen' oder 'PDF Datei öffnen'.")
        m_Hinweise.Add("Die Liste der gelieferten Titel ist Ihnen zu Lang? Die Detailansicht bietet die Möglichkeit, die einzelnen Kriterien per Mausklick in die Filterleiste zu übernehmen. Mögliche Kriterien erkennen Sie an der blau hinterlegten Schrift.")
        m_Hinweise.Add("Reihen- und Serientitel abrufen ist sehr einfach. Die Detailansicht bietet die Möglichkeit, Reihen- oder Serientitel mit einem Mausklick abzurufen. Auch hier gilt wieder: Blau hinterlegte Schrift bedeutet extra Funktionalität.")
        m_Hinweise.Add("Sie haben einen Artikel gefunden und möchten schauen, ob es in anderen Datenbanken mehr Informationen dazu gibt? Machen Sie in der Detaillansicht einfach einen Rechtsklicke auf die ISBN/EAN und wählen ""ISBN/EAN Suche starten"". GALRIVIK Sucht nun automatisch in allen aktiven Datenbanken nach diesem Artikel und zeigt die Informationen an.")
        m_Hinweise.Add("Die Listenansicht gibt einen schnellen Überblick aller gefundenen Artikel mit samt den wichtigsten Informationen. Über einen Doppelklick auf einen entsprechenden Artikel gelangen Sie in die Detaillansicht, wo alle Artikelinformationen angezeigt werden.")
        m_Hinweise.Add("Die Coveransicht ist zeigt ihnen in erster Linie nur die allerwichtigsten Informationen eines Artikels wie Titel und Preis. Darüberhinaus wird aber zu jedem Artikel das Cover abgezeigt (sofern es verfügbar ist).")
        m_Hinweise.Add("Die Coveransicht bietet Ihnen die Möglichkeit weitere Grundinformationen anzeigen zu lassen. Um diese Informationen abrufen zu können, müssen Sie nur auf das kleine Infosymbol klicken. Es wird ein neues Fenster eingeblendet welches etwas mehr Informationen enthält, als die Grundansicht.")
        m_Hinweise.Add("Auch die Coveransicht bietet alle Grundfunktionen wie die Detail, Listen oder Spaltenansicht. Durch Drücken von Enter wird der gewählte Artikel in den Warenkorb übertragen, ein Rechtklick bietet weitere Funktionalität wie z.B. das Drucken von Artikellisten.")
        ' The separator is concatenated in from SuchArt.kritPhoneticTrennzeichen, so the tip names
        ' whatever character that constant holds. Each tripled quote ends or starts the literal
        ' with an embedded quote character, leaving the separator wrapped in quotation marks.
        m_Hinweise.Add("Phonetische Suche: Sollten Sie einen Buchstaben des Suchbegriffs nicht richtig eingrenzen können (z.B. Meier oder Meyer), dann ersetzen Sie den Buchstaben einfach durch ein """ & SuchArt.kritPhoneticTrennzeichen & """ oder setzen Sie das """ & SuchArt.kritPhoneticTrennzeichen & """ hinter den Suchbegriff . Die Bibliografie wird versuchen, den passenden Begriff zu finden.")
        m_Hinweise.Add("Das Problem mit den Ebooks: Oft gibt es Artikel bei denen man anhand der ersten Informationen nicht erkennen kann ob es sich eventuell um ein Ebook handelt oder doch um ein richtiges Buch. Aktivierien Sie die Option 'gefundene Ebooks hervorheben' in den Sucheinstellungen. GALRIVIK wird verdächtige Artikel grau hervorheben.")
        m_Hinweise.Add("Sie haben eine Suche bei mehreren Katalogen gestartet? Wie viele Artikel im jeweiligen Katalog gefunden wurden, sehen sie in der Katalogauswahlleiste.")
        m_Hinweise.Add("Sie haben eine Suche bei mehreren Katalogen gestartet, wollen aber nur die Ergebnisse von einem Katalog angezeigt bekommen? Klicken sie einfach auf einen Katalog in der Katalogauswahlleiste. Es werden alle gefundenen Artikel dieses Katalogs angezeigt.")
        m_Hinweise.Add("Sie können jederzeit die Suchleiste fokusieren indem sie Alt+S drücken. Den ersten Punkt der Filterleiste fokusieren sie über die Tastenkombination Alt+F. Danach können Sie mit der Tabulatortaste durch die verschiedenen Filter springen. Der Weg über Maus ist somit nicht mehr notwendig.")
        m_Hinweise.Add("Den aktuell ausgewählten Artikel können Sie bequem über die Tastenkombination Alt+P ausdrucken.")
        m_Hinweise.Add("Die Filterleiste kann Ihnen dabei helfen den gewünschten Titel schneller zu finden.")
        m_Hinweise.Add("Die Filterleiste kann über den Knopf ""löschen"" geleert werden. Ein manuelles Löschen aller eingetragenen Suchkriterien ist damit nicht mehr nötig.")
        m_Hinweise.Add("Sie kennen das Register noch nicht? Klicken Sie nach der Eingabe eines Kriteriums (beispielsweise Titel) einfach den Registerknopf am oberen Rand der Filterleiste. Sie bekommen eine Übersicht über die möglichen Treffer.")
        m_Hinweise.Add("Das Register kann nach einer von Ihnen vorgegebenen Anzahl von Sekunden automatisch eingeblendet werden.")
        m_Hinweise.Add("Sie haben sich bei der Registersuche verschrieben? Kein Problem, sobald das Registerfeld angezeigt wird, können Sie Ihre Eingaben direkt ändern. Die Ergebnisse werden direkt nach jeder Eingabe automatisch aktualisiert.")
        m_Hinweise.Add("Die Amazonsuche ist eine sehr umfangreiche Suche. Sie sollten bei jeder Suche zunächst eingrenzen in welchem Produktbereich Sie suchen möchten. Wird dieser Filter nicht bedient, startet immer die einfache Buchsuche.")
        m_Hinweise.Add("Die Amazon Powersuche für Bücher: Amazon bietet die Möglichkeit eine detailierte Suche nach Büchern durchzuführen. Dazu müssen Sie lediglich den Suchindex in der Filterleiste auf ""Books"" stellen. Die Filterleiste passt sich automatisch an Ihre Auswahl an.")
        m_Hinweise.Add("Orientieren Sie sich anhand der Filterleiste, welche Kriterien für die aktuell ausgewählte Datenbank verfügbar sind. Sollten Sie den Suchbegriff mit Prefix manuell erstellen und sich dabei nicht an die verfügbaren Filter halten, kann es vorkommen, dass die Suchergebnise verfälscht werden oder sogar gänzlich ausbleiben.")
        m_Hinweise.Add("Sie haben Artikel nach Preis gefiltet und erhalten bei Amazon dennoch Artikel mit höherem Preis? Das ist kein Fehler sondern eine Eigenschaft von Amazon. Beim Betrachten des Artikels auf der Amazonseite werden sie feststellen, dass auch die gebrauchten Artikel berücksichtigt wurden.")
        m_Hinweise.Add("Der Warenkorb bietet Ihnen einen Überblick über die zu bestellenden bzw. zu reservierenden Artikel. Durch Drücken von F4 wird der Warenkorb nach LiBraS exportiert.")
        m_Hinweise.Add("Sie möchten einen Artikel im Hinterkopf behalten ohne ihn aufschreiben zu müssen? Nutzen Sie den Notizzettel. Artikel können aus jeder Artikelansicht durch Rechtsklick -> 'Artikel zu Notizzettel hinzufügen' dort abgelegt werden und bleiben auch beim Schließen des Programms erhalten.")
        m_Hinweise.Add("Ihnen ist ein Notizzettel nicht genug? Legen sie so viele Notizzettel an wie Sie möchten und verwalten Sie diese mit nur einem Klick.")
        m_Hinweise.Add("Schauen Sie doch mal in die Einstellungen. Sie werden zahlreiche Optionen finden, die das Arbeiten für Sie erleichtern werden.")
        m_Hinweise.Add("Wenn Sie die Option ""Doppelt gefundene ISBN nur einmal anzeigen"" aktivieren, sehen Sie jedes Buch nur einmal. Ein Aufruf des Artikels ist dennoch möglich, indem Sie den Katalog in der Katalogauswahlleiste anklicken. GALRIVIK zeigt Ihnen nur die Artikel, die in diesem Katalog gefunden wurden.")
        m_Hinweise.Add("Bei einem Rechtsklick in einer Tabelle erscheint fast immer ein PopUp Menü. GALRIVIK kennt 4 Standardaktionen, die fast immer mit eingeblendet werden. Welche davon sie aber wirklich brauchen oder wollen, können Sie in den Einstellungen unter 'Sucheinstellungen -> PopUp zeigen' definieren.")
        m_Hinweise.Add("Sie haben die Möglichkeit die maximale Trefferanzahl von Artikeln eines Lieferanten zu definieren. Diese Einstellung kann jederzeit ausgeschaltet werden ohne manuell die Trefferanzahl einzustellen. Aktivieren Sie 'Maximale Trefferanzahl deaktivieren' und es werden bei jeder Suche max. 1000 Titel geladen.")
        m_Hinweise.Add("Tragen sie Ihre Firmendaten ein. Diese werden für Ausdrucke von ArtikelDetails (Briefkopf) und für das Supportticket benötigt.")
        m_Hinweise.Add("Die Filterleiste kann beim Starten der Suche automatisch ausgeblendet werden. Diese Option finden Sie in den Einstellungen unter dem Reiter 'Allgemein'.")
        m_Hinweise.Add("Der Warenkorb und der Notizzettel kann beim Starten von GALRIVIK ausgeblendet werden. Diese Option finden Sie in den Einstellungen unter dem Reiter 'Allgemein'.")
        m_Hinweise.Add("Ihnen gefallen die Standardfarben von GALRIVIK nicht? Schauen Sie in die Einstellungen, unter dem Reiter ""Ansicht"" finden Sie die Möglichkeit, die Standardfarben auf Ihre Wünsche anzupassen.")
        m_Hinweise.Add("Sie haben ausversehen die Suche bei dem falschen Katalog gestartet oder wollen einfach mehrere Kataloge miteinander vergleichen? Sobald die Suchzeile einen Suchbegriff enthält, genügt ein Klick auf den entsprechenden Katalog im Datenbankreiter, die Suche wird dort automatisch gestartet.")
        m_Hinweise.Add("Amazon liefert leider keinerlei Informationen über die Warengruppe oder den Warengruppenindex. Sie erhalten beim Expot einen expliziten Hinweis darauf in der Infoleiste. Bitte passen Sie den Artikel nach dem Export in Ihrem WWS manuell an.")
        m_Hinweise.Add("GALRIVIK bietet die Möglichkeit nicht nur in der Amazon Deutschland Datenbank, sondern auch bei Amazon Italien, Frankreich, UK und USA zu suchen. Standardmäßig ist Amazon Deutschland ausgewählt. Den Standard können Sie in den Einstellungen unter -> Zugangsdaten -> Amazon -> Land ändern.")
        m_Hinweise.Add("Sie können in GALRIVIK die Amazon Region auch ändern ohne den Standard in den Einstellungen zu verändern. Machen Sie dazu einen Rechtsklick auf den Amazon Datenbankreiter in der Hauptansicht und wählen Sie die Region aus. Diese Einstellung ist nur vorrübergehend und wird beim Neustart von GALRIVIK wieder auf Ihren festgelegten Standard zurückgesetzt.")
        ' Last entry, index 52; a tip added after it would get index 53 and can be drawn from the
        ' next call on, since Count is read each time.
        m_Hinweise.Add("Sie haben keine Warenwirtschaft und wollen schnell und bequem Bestellungen absenden? GALRIVIK bietet genau dafür ein eigenes Bestellmodul. Tragen Sie einfach Ihre Zugangsdaten ein und aktivieren Sie das Bestellmodul. Über F7 können die Titel nun direkt bestellt werden.")
    End Sub
End Class
