''' <summary>
''' db holds document types, statuses and the DOCM entry of the selected status; db1 holds only the
''' deletion entry of the selected document type, so loading one never replaces the other's tables.
''' </summary>
Public Class FrmDocmSettings
    Dim dbconn As New DB_Connection
    Dim db As New DB
    Dim db1 As New DB

    Private Sub SchliessenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchliessenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub FrmDocmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        db.Get_Dokumenttypen()
        C1Dokumenttypen.DataSource = db.dsDaten.Tables("Dokumenttypen")
        With C1Dokumenttypen
            ' Column 1 takes the rest of the group box, e.g. 270 - 53 = 217 pixels.
            .Splits(0).DisplayColumns(0).Width = 30
            .Splits(0).DisplayColumns(1).Width = GroupBox1.Width - 53
        End With


    End Sub

    ''' <summary>
    ''' Selecting a document type reloads its statuses and its deletion entry. A failed load is
    ''' reported and locks the deletion group, whose entry is still the previous type's, until a
    ''' load succeeds; any other exception is swallowed, leaving the controls as far as they got.
    ''' </summary>
    Private Sub C1Dokumenttypen_RowColChange(sender As Object, e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles C1Dokumenttypen.RowColChange
        Try
            db.Get_Dokumentstatus(CInt(C1Dokumenttypen.Columns(0).Value))
            C1DokumenttypStatus.DataSource = db.dsdaten1.Tables(0)

            'diverse Felder aufzeichnen und ausgeben
            db1.Get_Loeschscript(CInt(C1Dokumenttypen.Columns(0).Value))
            GroupBox4.Enabled = True
            ' The text "nicht v." is the marker Button4_Click tests to choose insert over update,
            ' and Button3_Click to do nothing; all must match exactly.
            If db1.dsDaten.Tables(0).Rows.Count = 0 Then
                Label8.Text = "nicht v."
                TextBox2.Text = ""
                CheckBox2.Checked = False
            Else
                ' Item(0) is the entry key and column 7 the RO flag, stored as 1 or 0 and compared
                ' as text.
                Label8.Text = db1.dsDaten.Tables(0).Rows(0).Item(0).ToString
                TextBox2.Text = db1.dsDaten.Tables(0).Rows(0).Item("inhalt")
                CheckBox2.Checked = (db1.dsDaten.Tables(0).Rows(0).Item(7).ToString = "1")
            End If
            ' The source boxes show the DOCM entry of the status; where it has none, Rows(0) throws
            ' and they stay cleared by its RowColChange.
            cbboxclm.Checked = (db.dsdatendocm.Tables(0).Rows(0).Item("CLM").ToString = "1")
            cbboxedoka.Checked = (db.dsdatendocm.Tables(0).Rows(0).Item("EDOKA").ToString = "1")
            cbboxoutlook.Checked = (db.dsdatendocm.Tables(0).Rows(0).Item("Outlook_Addin").ToString = "1")
            txtBeschreibung.Text = db.dsdatendocm.Tables(0).Rows(0).Item("Beschreibung").ToString


        Catch ex As NpgsqlException
            Label8.Text = ""
            GroupBox4.Enabled = False
            MsgBox(ex.Message)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub C1DokumenttypStatus_RowColChange(sender As Object, e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles C1DokumenttypStatus.RowColChange
        Try
            db.Get_Dokumentstatus_docm(C1DokumenttypStatus.Columns(0).Value)
            GroupBox3.Enabled = True
            ' The text "(nicht vorhanden)" is the marker Button1_Click tests to choose insert over
            ' update, and Button2_Click to do nothing; Label2 then shows the selected status number.
            If db.dsdatendocm.Tables(0).Rows.Count = 0 Then
                Label2.Text = C1DokumenttypStatus.Columns(0).Value.ToString
                Label5.Text = "(nicht vorhanden)"
                TextBox1.Text = ""
                CheckBox1.Checked = False
                cbboxedoka.Checked = False
                cbboxoutlook.Checked = False
                cbboxclm.Checked = False
                txtBeschreibung.Text = ""
            Else
                ' Column layout: 0 key, 1 status number, 2 parameter, 7 RO flag; Button1_Click
                ' writes the same positions.
                Label2.Text = db.dsdatendocm.Tables(0).Rows(0).Item(1).ToString
                Label5.Text = db.dsdatendocm.Tables(0).Rows(0).Item(0).ToString
                TextBox1.Text = db.dsdatendocm.Tables(0).Rows(0).Item(2).ToString
                CheckBox1.Checked = (db.dsdatendocm.Tables(0).Rows(0).Item(7).ToString = "1")
                cbboxclm.Checked = (db.dsdatendocm.Tables(0).Rows(0).Item("CLM").ToString = "1")
                cbboxedoka.Checked = (db.dsdatendocm.Tables(0).Rows(0).Item("EDOKA").ToString = "1")
                cbboxoutlook.Checked = (db.dsdatendocm.Tables(0).Rows(0).Item("Outlook_Addin").ToString = "1")
                txtBeschreibung.Text = db.dsdatendocm.Tables(0).Rows(0).Item("Beschreibung").ToString
            End If


        Catch ex As NpgsqlException
            Label5.Text = ""
            GroupBox3.Enabled = False
            MsgBox(ex.Message)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deactivates rather than deletes: aktiv becomes False and editor and time are stamped. Does
    ''' nothing where the selected status has no entry ("(nicht vorhanden)").
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim l As MsgBoxResult
        l = MsgBox("Datensatz wirklich löschen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        If l = MsgBoxResult.Yes AndAlso Label5.Text <> "(nicht vorhanden)" Then
            db.dsdatendocm.Tables(0).Rows(0)("aktiv") = False
            db.dsdatendocm.Tables(0).Rows(0)("mutiert_am") = Now
            db.dsdatendocm.Tables(0).Rows(0)("mutierer") = Mitarbeiternr
            db.Update_Daten()
            Label5.Text = "(nicht vorhanden)"
        End If
    End Sub

    ''' <summary>
    ''' New row layout: 1 status number, 2 parameter, 3 active flag, 4 and 5 timestamps, 6 editor, 7
    ''' RO flag. Column 4 is set only on insert, 5 on every save.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Label5.Text = "(nicht vorhanden)" Then
            Dim row As DataRow
            row = db.dsdatendocm.Tables(0).NewRow
            row(1) = C1DokumenttypStatus.Columns(0).Value
            row(2) = TextBox1.Text
            row(3) = True
            row(4) = Now
            row(5) = Now
            row(6) = Mitarbeiternr
            If CheckBox1.Checked = True Then
                row(7) = 1
            Else
                row(7) = 0
            End If
            If cbboxclm.Checked = True Then
                row("clm") = 1
            Else
                row("clm") = 0
            End If
            If cbboxedoka.Checked = True Then
                row("edoka") = 1
            Else
                row("edoka") = 0
            End If
            If cbboxoutlook.Checked = True Then
                row("outlook_addin") = 1
            Else
                row("outlook_addin") = 0
            End If
            row("Beschreibung") = txtBeschreibung.Text

            ' The row is only queued in the DataTable; Update_Daten below writes it.
            db.dsdatendocm.Tables(0).Rows.Add(row)
        Else
            db.dsdatendocm.Tables(0).Rows(0).Item(2) = TextBox1.Text
            db.dsdatendocm.Tables(0).Rows(0).Item(5) = Now
            db.dsdatendocm.Tables(0).Rows(0).Item(6) = Mitarbeiternr
            If CheckBox1.Checked = True Then
                db.dsdatendocm.Tables(0).Rows(0).Item(7) = 1
            Else
                db.dsdatendocm.Tables(0).Rows(0).Item(7) = 0
            End If
            If cbboxclm.Checked = True Then
                db.dsdatendocm.Tables(0).Rows(0).Item("clm") = 1
            Else
                db.dsdatendocm.Tables(0).Rows(0).Item("clm") = 0
            End If
            If cbboxedoka.Checked = True Then
                db.dsdatendocm.Tables(0).Rows(0).Item("edoka") = 1
            Else
                db.dsdatendocm.Tables(0).Rows(0).Item("edoka") = 0
            End If
            If cbboxoutlook.Checked = True Then
                db.dsdatendocm.Tables(0).Rows(0).Item("outlook_addin") = 1
            Else
                db.dsdatendocm.Tables(0).Rows(0).Item("outlook_addin") = 0
            End If
            db.dsdatendocm.Tables(0).Rows(0).Item("Beschreibung") = txtBeschreibung.Text

        End If
        db.Update_Daten()
        ' Reloaded by the status of the saved entry (column 1), so that Label5 holds its key and a
        ' second save updates it.
        db.Get_Dokumentstatus_docm(db.dsdatendocm.Tables(0).Rows(0).Item(1))
        Label5.Text = db.dsdatendocm.Tables(0).Rows(0).Item(0).ToString
    End Sub

    Private Sub FrmDocmSettings_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Integer divided by "/" gives a Double, rounded on assignment, e.g. 1043 / 4 = 260.75
        ' becomes 261.
        GroupBox1.Width = Me.ClientSize.Width / 4
        GroupBox2.Width = Me.ClientSize.Width / 4
    End Sub

    Private Sub AlleVorlagenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleVorlagenToolStripMenuItem.Click
        C1Dokumenttypen.DataSource = Nothing
        db.Get_Dokumenttypen()
        C1Dokumenttypen.DataSource = db.dsDaten.Tables("Dokumenttypen")
        With C1Dokumenttypen
            .Splits(0).DisplayColumns(0).Width = 30
            .Splits(0).DisplayColumns(1).Width = GroupBox1.Width - 53
        End With
    End Sub

    Private Sub VorlagenMitDOCMSettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorlagenMitDOCMSettingsToolStripMenuItem.Click
        C1Dokumenttypen.DataSource = Nothing
        db.Get_Dokumenttypen_mit_docm()
        C1Dokumenttypen.DataSource = db.dsDaten.Tables("Dokumenttypen")
        With C1Dokumenttypen
            .Splits(0).DisplayColumns(0).Width = 30
            .Splits(0).DisplayColumns(1).Width = GroupBox1.Width - 53
        End With
    End Sub

    Private Sub C1Dokumenttypen_Click(sender As Object, e As EventArgs) Handles C1Dokumenttypen.Click

    End Sub

    ''' <summary>
    ''' Same insert-or-update pattern for the deletion entry, keyed by the document type in column
    ''' 0; source flags and description are not stored here.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If Label8.Text = "nicht v." Then
            Dim row As DataRow
            row = db1.dsDaten.Tables(0).NewRow
            row(1) = C1Dokumenttypen.Columns(0).Value
            row(2) = TextBox2.Text
            row(3) = True
            row(4) = Now
            row(5) = Now
            row(6) = Mitarbeiternr
            If CheckBox2.Checked = True Then
                row(7) = 1
            Else
                row(7) = 0
            End If
            db1.dsDaten.Tables(0).Rows.Add(row)
        Else
            db1.dsDaten.Tables(0).Rows(0).Item(2) = TextBox2.Text
            db1.dsDaten.Tables(0).Rows(0).Item(5) = Now
            db1.dsDaten.Tables(0).Rows(0).Item(6) = Mitarbeiternr
            If CheckBox2.Checked = True Then
                db1.dsDaten.Tables(0).Rows(0).Item(7) = 1
            Else
                db1.dsDaten.Tables(0).Rows(0).Item(7) = 0
            End If
        End If
        db1.Update_Loeschscript()
        ' Reloaded by the document type of the saved entry (column 1), so that Label8 holds its key
        ' and a second save updates it.
        db1.Get_Loeschscript(db1.dsDaten.Tables(0).Rows(0).Item(1))
        Label8.Text = db1.dsDaten.Tables(0).Rows(0).Item(0).ToString
    End Sub

    ''' <summary>
    ''' Deactivates the deletion entry like Button2_Click; does nothing where there is none
    ''' ("nicht v.").
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim l As MsgBoxResult
        l = MsgBox("Löscheintrag wirklich löschen=??", MsgBoxStyle.YesNo + MsgBoxStyle.Question)

        If l = MsgBoxResult.Yes AndAlso Label8.Text <> "nicht v." Then
            db1.dsDaten.Tables(0).Rows(0)("aktiv") = False
            db1.dsDaten.Tables(0).Rows(0)("mutiert_am") = Now
            db1.dsDaten.Tables(0).Rows(0)("mutierer") = Mitarbeiternr
            db1.Update_Loeschscript()
            Label8.Text = "nicht v."
        End If
    End Sub
End Class
