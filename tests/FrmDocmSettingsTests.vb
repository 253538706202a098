''' <summary>
''' One test a job of FrmDocmSettings, driving the form as the example opens it, on rows that each
''' test inserts anew (document types 901 and 902, statuses 9011, 9012 and 9021).
''' </summary>
Public Class FrmDocmSettingsTests
    Implements IDisposable

    ''' <summary>
    ''' This employee number is signed in before the form opens, and the saves are expected to write
    ''' it back as mutierer "77".
    ''' </summary>
    Private Const Editor As Integer = 77
    Private ReadOnly form As FrmDocmSettings

    ''' <summary>
    ''' xUnit builds a new instance for each Fact and disposes it afterwards, so every test gets
    ''' freshly inserted rows and its own form.
    ''' </summary>
    Public Sub New()
        ' The deletes cover the whole 900–999 type range and 9000–9999 status range, so leftovers
        ' from an aborted run cannot clash with the inserts. Status 9011 gets an active DOCM entry
        ' and 9021 an inactive one. Type 901 gets an active deletion entry and 902 an inactive
        ' one.
        Execute("DELETE FROM docm_parameter WHERE dokumentstatusnr BETWEEN 9000 AND 9999;
                 DELETE FROM docm_loeschscript WHERE dokumenttypnr BETWEEN 900 AND 999;
                 DELETE FROM dokumentstatus WHERE dokumenttypnr BETWEEN 900 AND 999;
                 DELETE FROM dokumenttyp WHERE dokumenttypnr BETWEEN 900 AND 999;
                 INSERT INTO dokumenttyp VALUES (901, 'Test Brief'), (902, 'Test Vertrag');
                 INSERT INTO dokumentstatus VALUES (9011, 901, 'Entwurf'), (9012, 901, 'Final'), (9021, 902, 'Entwurf');
                 INSERT INTO docm_parameter (dokumentstatusnr, parameter, aktiv, ro, clm, edoka, outlook_addin, beschreibung)
                     VALUES (9011, 'p=1', true, 1, 0, 1, 1, 'Vorlage'), (9021, 'alt', false, 0, 0, 0, 0, 'alt');
                 INSERT INTO docm_loeschscript (dokumenttypnr, inhalt, aktiv, ro) VALUES (901, 'loesche', true, 1), (902, 'alt', false, 0);")
        ' This is set before the form is constructed, in the same order the example uses.
        Mitarbeiternr = Editor
        form = New FrmDocmSettings
        form.Show()
        ' DoEvents lets the form's load and grid binding finish before any test reads the grids.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the form is released here; the test rows stay until the next constructor deletes
        ' them.
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Each call opens its own connection, independent of the one the form uses, and returns the
    ''' first column of the first row.
    ''' </summary>
    Private Shared Function Execute(sql As String) As Object
        Using connection = New DB_Connection().Connection, command As New NpgsqlCommand(sql, connection)
            connection.Open()
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Runs the action while the table is renamed, so that loading from it fails.</summary>
    Private Shared Sub RenamedWhile(table As String, action As Action)
        ' The form's own queries on the renamed table then fail. The Finally block restores the
        ' name even when the action or its assert throws, so later tests still find the table.
        Execute($"ALTER TABLE {table} RENAME TO {table}_weg")
        Try
            action()
        Finally
            Execute($"ALTER TABLE {table}_weg RENAME TO {table}")
        End Try
    End Sub

    Private Shared Function Keys(grid As DataGridView) As List(Of Integer)
        ' Column 0 of each row holds the key (type or status number), because the form's SELECTs
        ' list it first.
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(0).Value)).ToList()
    End Function

    Private Shared Sub SelectRow(grid As DataGridView, key As Integer)
        ' An absent key gives IndexOf -1, and Rows(-1) throws, so the test stops there. Setting
        ' CurrentCell raises RowColChange, and DoEvents lets the form's handler run.
        grid.CurrentCell = grid.Rows(Keys(grid).IndexOf(key)).Cells(0)
        Application.DoEvents()
    End Sub

    ''' <summary>Does the click, then answers the dialog it opens by clicking the dialog's button.</summary>
    Private Sub ClickAndAnswer(click As Action, answer As String)
        ' The timer polls every 100 ms for the dialog the click opens.
        Dim timer As New Timer With {.Interval = 100}
        Dim answered As Boolean
        AddHandler timer.Tick,
            Sub()
                ' Any open form other than the tested one is taken to be the dialog.
                Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot form)
                If box Is Nothing Then Return
                ' Stopping first keeps a later tick from clicking a second time.
                timer.Stop()
                answered = True
                ' Single throws unless exactly one button carries the answer text.
                box.Controls.OfType(Of Button).Single(Function(b) b.Text = answer).PerformClick()
            End Sub
        timer.Start()
        ' This returns only after a modal dialog has been closed, so the ticks arrive through the
        ' dialog's own message loop. If no dialog opens, it returns at once, the timer never
        ' fires, and the assert below fails.
        click()
        timer.Dispose()
        Assert.True(answered, "no dialog was opened")
    End Sub

    Private Sub SelectStatus(dokumenttypnr As Integer, statusnr As Integer)
        ' The status grid is filled only after a type is selected, so the type comes first.
        SelectRow(form.C1Dokumenttypen, dokumenttypnr)
        SelectRow(form.C1DokumenttypStatus, statusnr)
    End Sub

    <Fact>
    Public Sub Load_ListsAllDocumentTypesAndSizesColumns()
        ' The count covers every row of dokumenttyp, not just the test types.
        Assert.Equal(CLng(Execute("SELECT count(*) FROM dokumenttyp")), Keys(form.C1Dokumenttypen).Count)
        Assert.Contains(902, Keys(form.C1Dokumenttypen))
        Assert.Equal(30, form.C1Dokumenttypen.Splits(0).DisplayColumns(0).Width)
        Assert.Equal(form.GroupBox1.Width - 53, form.C1Dokumenttypen.Splits(0).DisplayColumns(1).Width)
    End Sub

    <Fact>
    Public Sub Schliessen_ClosesTheWindow()
        form.SchliessenToolStripMenuItem.PerformClick()
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub AlleVorlagen_ListsAllDocumentTypesAgain()
        form.VorlagenMitDOCMSettingsToolStripMenuItem.PerformClick()
        ' Switching to the filtered list and back checks that the full list and the column sizing
        ' are restored.
        form.AlleVorlagenToolStripMenuItem.PerformClick()
        Assert.Equal(CLng(Execute("SELECT count(*) FROM dokumenttyp")), Keys(form.C1Dokumenttypen).Count)
        Assert.Contains(902, Keys(form.C1Dokumenttypen))
        Assert.Equal(form.GroupBox1.Width - 53, form.C1Dokumenttypen.Splits(0).DisplayColumns(1).Width)
    End Sub

    <Fact>
    Public Sub VorlagenMitDocmSettings_ListsOnlyTypesWithActiveDocmEntry()
        ' 901 qualifies through 9011's active entry; 902's only entry is inactive.
        form.VorlagenMitDOCMSettingsToolStripMenuItem.PerformClick()
        Assert.Contains(901, Keys(form.C1Dokumenttypen))
        Assert.DoesNotContain(902, Keys(form.C1Dokumenttypen))
        ' This count applies the same active-entry condition as the form's filtered query.
        Assert.Equal(CLng(Execute("SELECT count(DISTINCT s.dokumenttypnr) FROM dokumentstatus s JOIN docm_parameter p USING (dokumentstatusnr) WHERE p.aktiv")),
                     Keys(form.C1Dokumenttypen).Count)
    End Sub

    <Fact>
    Public Sub SelectDocumentType_ShowsStatusesAndActiveDeletionEntry()
        SelectRow(form.C1Dokumenttypen, 901)
        Assert.Equal({9011, 9012}, Keys(form.C1DokumenttypStatus))
        ' Label8 shows the id of the active deletion entry.
        Assert.Equal(Execute("SELECT id FROM docm_loeschscript WHERE dokumenttypnr = 901").ToString, form.Label8.Text)
        Assert.Equal("loesche", form.TextBox2.Text)
        Assert.True(form.CheckBox2.Checked)

        ' Activating 9021's entry with edoka 1 makes the DOCM group checks below show that
        ' selecting type 902 loaded that entry. The inactive deletion entry of 902 still counts as
        ' none.
        Execute("UPDATE docm_parameter SET aktiv = true, edoka = 1 WHERE dokumentstatusnr = 9021")
        SelectRow(form.C1Dokumenttypen, 902)
        Assert.Equal({9021}, Keys(form.C1DokumenttypStatus))
        Assert.Equal("nicht v.", form.Label8.Text)
        Assert.Equal("", form.TextBox2.Text)
        Assert.False(form.CheckBox2.Checked)
        ' The DOCM group keeps the entry of the first status, which Speichern writes back.
        Assert.True(form.cbboxedoka.Checked)
        Assert.Equal("alt", form.txtBeschreibung.Text)
    End Sub

    <Fact>
    Public Sub SelectStatus_ShowsActiveDocmEntryOrNone()
        ' From 9011's row, ro 1 checks CheckBox1, edoka 1 and outlook_addin 1 check their boxes,
        ' and clm 0 leaves cbboxclm clear.
        SelectStatus(901, 9011)
        Assert.Equal("9011", form.Label2.Text)
        Assert.Equal(Execute("SELECT id FROM docm_parameter WHERE dokumentstatusnr = 9011").ToString, form.Label5.Text)
        Assert.Equal("p=1", form.TextBox1.Text)
        Assert.True(form.CheckBox1.Checked)
        Assert.Equal({True, True, False}, {form.cbboxedoka.Checked, form.cbboxoutlook.Checked, form.cbboxclm.Checked})
        Assert.Equal("Vorlage", form.txtBeschreibung.Text)

        ' 9012 has no entry, so every DOCM field is cleared.
        SelectRow(form.C1DokumenttypStatus, 9012)
        Assert.Equal("9012", form.Label2.Text)
        Assert.Equal("(nicht vorhanden)", form.Label5.Text)
        Assert.Equal("", form.TextBox1.Text)
        Assert.False(form.CheckBox1.Checked)
        Assert.Equal({False, False, False}, {form.cbboxedoka.Checked, form.cbboxoutlook.Checked, form.cbboxclm.Checked})
        Assert.Equal("", form.txtBeschreibung.Text)

        ' With docm_parameter renamed, loading 9011 fails, the form shows a dialog that is
        ' answered OK, and Label5 is left empty.
        RenamedWhile("docm_parameter", Sub() ClickAndAnswer(Sub() SelectRow(form.C1DokumenttypStatus, 9011), "OK"))
        Assert.Equal("", form.Label5.Text)
    End Sub

    <Fact>
    Public Sub SaveDocm_InsertsForStatusWithoutEntryElseUpdates()
        SelectStatus(901, 9012)
        form.TextBox1.Text = "neu"
        form.cbboxclm.Checked = True
        form.txtBeschreibung.Text = "Neue Vorlage"
        ' The first click inserts a row for 9012, and the second updates that same row. The result
        ' is "neu|t|1|0|1|0|0|Neue Vorlage|77|t": one row, with ro 0, clm 1, edoka 0 and
        ' outlook_addin 0, and a change stamp no earlier than its creation.
        form.Button1.PerformClick()
        form.Button1.PerformClick()
        Assert.Equal("neu|t|1|0|1|0|0|Neue Vorlage|77|t", Execute(
            "SELECT concat_ws('|', parameter, aktiv, count(*) OVER (), ro, clm, edoka, outlook_addin, beschreibung, mutierer,
                    erstellt_am > now() - interval '1 minute' AND mutiert_am >= erstellt_am)
             FROM docm_parameter WHERE dokumentstatusnr = 9012"))

        SelectRow(form.C1DokumenttypStatus, 9011)
        form.TextBox1.Text = "p=2"
        form.CheckBox1.Checked = False
        form.cbboxedoka.Checked = False
        ' 9011 is updated in place, still as one row. ro and edoka become 0, outlook_addin stays 1
        ' and the description stays "Vorlage".
        form.Button1.PerformClick()
        Assert.Equal("p=2|t|1|0|0|0|1|Vorlage|77|t", Execute(
            "SELECT concat_ws('|', parameter, aktiv, count(*) OVER (), ro, clm, edoka, outlook_addin, beschreibung, mutierer,
                    mutiert_am > now() - interval '1 minute')
             FROM docm_parameter WHERE dokumentstatusnr = 9011"))
    End Sub

    <Fact>
    Public Sub DeleteDocm_DeactivatesOnlyAfterYes()
        SelectStatus(901, 9011)
        ' Answering No leaves the entry active and mutierer still null, as the fixture inserted
        ' it.
        ClickAndAnswer(AddressOf form.Button2.PerformClick, "No")
        Assert.Equal("t|t", Execute("SELECT concat_ws('|', aktiv, mutierer IS NULL) FROM docm_parameter WHERE dokumentstatusnr = 9011"))

        ' Answering Yes only deactivates the row and stamps mutierer and mutiert_am.
        ClickAndAnswer(AddressOf form.Button2.PerformClick, "Yes")
        Assert.Equal("f|77|t", Execute("SELECT concat_ws('|', aktiv, mutierer, mutiert_am > now() - interval '1 minute') FROM docm_parameter WHERE dokumentstatusnr = 9011"))
        Assert.Equal("(nicht vorhanden)", form.Label5.Text)
        ' Reselecting 9011 still shows none, since only active entries are loaded.
        SelectRow(form.C1DokumenttypStatus, 9012)
        SelectRow(form.C1DokumenttypStatus, 9011)
        Assert.Equal("(nicht vorhanden)", form.Label5.Text)
        ' Even without an entry, the delete button opens a dialog; otherwise ClickAndAnswer would
        ' fail.
        ClickAndAnswer(AddressOf form.Button2.PerformClick, "Yes")
    End Sub

    <Fact>
    Public Sub SaveDeletionEntry_InsertsForTypeWithoutEntryElseUpdates()
        ' 902 has only an inactive entry, so the first click inserts a new active row, the second
        ' updates it, and one active row results.
        SelectRow(form.C1Dokumenttypen, 902)
        form.TextBox2.Text = "neu"
        form.Button4.PerformClick()
        form.Button4.PerformClick()
        Assert.Equal("neu|1|0|77|t", Execute(
            "SELECT concat_ws('|', inhalt, count(*) OVER (), ro, mutierer, erstellt_am > now() - interval '1 minute' AND mutiert_am >= erstellt_am)
             FROM docm_loeschscript WHERE dokumenttypnr = 902 AND aktiv"))

        SelectRow(form.C1Dokumenttypen, 901)
        form.TextBox2.Text = "geaendert"
        form.CheckBox2.Checked = False
        ' 901's existing entry is updated, with ro 0 because CheckBox2 was cleared.
        form.Button4.PerformClick()
        Assert.Equal("geaendert|t|1|0|77", Execute(
            "SELECT concat_ws('|', inhalt, aktiv, count(*) OVER (), ro, mutierer) FROM docm_loeschscript WHERE dokumenttypnr = 901"))

        ' With dokumentstatus renamed, selecting 902 fails and a dialog is answered OK. Label8 is
        ' empty, and the next save must not write "falsch" over 901's entry.
        RenamedWhile("dokumentstatus", Sub() ClickAndAnswer(Sub() SelectRow(form.C1Dokumenttypen, 902), "OK"))
        Assert.Equal("", form.Label8.Text)
        form.TextBox2.Text = "falsch"
        form.Button4.PerformClick()
        Assert.Equal("geaendert", Execute("SELECT inhalt FROM docm_loeschscript WHERE dokumenttypnr = 901"))
        SelectRow(form.C1Dokumenttypen, 901)
        ' After a successful selection, the save button is usable again.
        Assert.True(form.Button4.CanSelect)
    End Sub

    <Fact>
    Public Sub DeleteDeletionEntry_DeactivatesOnlyAfterYes()
        SelectRow(form.C1Dokumenttypen, 901)
        ' Answering No leaves 901's deletion entry active and mutierer null.
        ClickAndAnswer(AddressOf form.Button3.PerformClick, "No")
        Assert.Equal("t|t", Execute("SELECT concat_ws('|', aktiv, mutierer IS NULL) FROM docm_loeschscript WHERE dokumenttypnr = 901"))

        ClickAndAnswer(AddressOf form.Button3.PerformClick, "Yes")
        Assert.Equal("f|77|t", Execute("SELECT concat_ws('|', aktiv, mutierer, mutiert_am > now() - interval '1 minute') FROM docm_loeschscript WHERE dokumenttypnr = 901"))
        Assert.Equal("nicht v.", form.Label8.Text)
        ' Switching away and back shows that the inactive entry is no longer loaded.
        SelectRow(form.C1Dokumenttypen, 902)
        SelectRow(form.C1Dokumenttypen, 901)
        Assert.Equal("nicht v.", form.Label8.Text)
        ClickAndAnswer(AddressOf form.Button3.PerformClick, "Yes")
    End Sub

    <Fact>
    Public Sub Resize_GivesTheTypeBoxAQuarterOfTheWidth()
        ' A quarter of 1043 is 260.75, and the expected 261 is that value rounded to the nearest
        ' integer.
        form.ClientSize = New Drawing.Size(1043, 700)
        Assert.Equal(261, form.GroupBox1.Width)
    End Sub
End Class
