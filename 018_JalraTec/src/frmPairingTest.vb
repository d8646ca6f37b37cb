' When the form is shown it runs a staged check of the pairing database on the UI thread and
' reports each stage in a label and icon row. First it opens the preset database named PAIRING,
' then looks in the schema for the configured hashing table and partner table and creates either
' one that is missing. Any failed stage jumps to a shared exit that restores the cursor, enables
' Close, closes the connection and calls gDocument.Changed. Table names come from gConfiguration.
#Region " Option Statements "

Option Explicit On

#End Region

Public Class frmPairingTest

    ''' <summary>
    ''' Starting the check in Shown rather than Load lets the form paint before the blocking work
    ''' begins.
    ''' </summary>
    Private Sub frmPairingTest_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        CheckDatabase()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the stages top to bottom. A stage failure jumps to ErrHandler, which skips the later
    ''' stages, and a runtime error goes to ErrHandlerErr first.
    ''' </summary>
    Private Sub CheckDatabase()
        On Error GoTo ErrHandlerErr

        Me.Cursor = Cursors.WaitCursor

        Dim db As clsDatabase = New clsDatabase
        Dim bIsFound As Boolean
        Dim dt As DataTable
        Dim presetDB As clsDBpreset
        Dim i As Integer

        ' ****************************************************
        ' Open the database
        ' ****************************************************
        Sleep()
        lbl1.Text = "Opening Pairing Database ..."
        lbl1.Visible = True
        pic1.Visible = True
        Sleep()

        ' Opening can fail three ways: the preset is invalid, no preset object comes back, or the
        ' open call fails. All three show the same error text.
        If isValidDBpreset("PAIRING") Then
            presetDB = GetPresetDatabase("PAIRING")
            If presetDB Is Nothing = False Then
                ' The preset's settings are copied onto db before PresetOpenDatabase is called
                ' with both objects.
                db.dbDriver = presetDB.dbDriver
                db.strHandle = presetDB.dbName
                db.strDescription = presetDB.dbDescription
                db.intConnectionTimeout = presetDB.dbConnectionTimeout
                db.intQueryTimeout = presetDB.dbQueryTimeout

                ' Connect silently
                If PresetOpenDatabase(presetDB, db) Then
                    pic1.Image = ilIcons.Images("check")
                    lbl1.Text = "Pairing database opened"
                Else
                    pic1.Image = ilIcons.Images("error")
                    lbl1.Text = "Error opening database"
                    GoTo ErrHandler
                End If
            Else
                pic1.Image = ilIcons.Images("error")
                lbl1.Text = "Error opening database"
                GoTo ErrHandler
            End If
        Else
            pic1.Image = ilIcons.Images("error")
            lbl1.Text = "Error opening database"
            GoTo ErrHandler
        End If

        ' ****************************************************
        ' Check the hash table
        ' ****************************************************

        Sleep()
            lbl2.Text = "Checking hashing table ..."
            lbl2.Visible = True
            pic2.Visible = True
            Sleep()

            ' Only rows whose TABLE_TYPE is "TABLE" are compared, and both names are uppercased
            ' first. For example, a stored "pairhash" matches a configured "PairHash".
            dt = db.dbCON.SchemaTables()

            For i = 0 To dt.Rows.Count - 1
                ' Is this user table?
                If dt.Rows(i)("TABLE_TYPE").ToString = "TABLE" Then
                    ' We have a match
                    If dt.Rows(i)("TABLE_NAME").ToString.ToUpper = gConfiguration.PairedHashingTable.ToUpper Then
                        bIsFound = True
                        Exit For
                    End If
                End If
            Next i

        ' bIsFound starts False, so the table is created only when the scan found no match.
        If bIsFound = False Then
            lbl2.Text = "Creating hashing table ..."
            pic2.Image = ilIcons.Images("tablenew")
            Sleep()

            If Not db.dbCON.Query("CREATE TABLE " & gConfiguration.PairedHashingTable & " (strHash char(50), strServer char(50), strInstance char(2))") Then
                MessageBox.Show(CStr(db.dbCON.ErrorMessage), "Pairing Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                lbl2.Text = "Error creating hashing table"
                pic2.Image = ilIcons.Images("error")

                ' The next row shows the overall failure because the stages after this one never
                ' run.
                lbl3.Text = "Test failed"
                pic3.Image = ilIcons.Images("error")
                lbl3.Visible = True
                pic3.Visible = True

                GoTo ErrHandler
            End If
        End If

        lbl2.Text = "Hashing table passed"
        pic2.Image = ilIcons.Images("check")

        ' ****************************************************
        ' Check the partner table
        ' ****************************************************
            Sleep()
            lbl3.Text = "Checking partner table ..."
            lbl3.Visible = True
            pic3.Visible = True
            Sleep()

            ' The reset is needed because bIsFound may still be True from the hashing check.
            ' Without it, a missing partner table would never be created.
            bIsFound = False

            ' The schema is read again, so a hashing table created just above is included.
            dt = db.dbCON.SchemaTables()

            For i = 0 To dt.Rows.Count - 1
                ' Is this user table?
                If dt.Rows(i)("TABLE_TYPE").ToString = "TABLE" Then
                    ' We have a match
                    If dt.Rows(i)("TABLE_NAME").ToString.ToUpper = gConfiguration.PairedPartnerTable.ToUpper Then
                        bIsFound = True
                        Exit For
                    End If
                End If
            Next i

        If bIsFound = False Then
            lbl3.Text = "Creating partner table ..."
            pic3.Image = ilIcons.Images("tablenew")
            Sleep()

            If Not db.dbCON.Query("CREATE TABLE " & gConfiguration.PairedPartnerTable & " (strServer char(50), strInstance char(2))") Then
                MessageBox.Show(CStr(db.dbCON.ErrorMessage), "Pairing Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                lbl3.Text = "Error creating partner table"
                pic3.Image = ilIcons.Images("error")

                ' The partner stage reports overall failure one row lower than the hashing stage
                ' does.
                lbl4.Text = "Test Failed"
                pic4.Image = ilIcons.Images("error")
                lbl4.Visible = True
                pic4.Visible = True

                GoTo ErrHandler
            End If
        End If

        lbl3.Text = "Partner Table Passed"
        pic3.Image = ilIcons.Images("check")

        ' ****************************************************
        ' Done
        ' ****************************************************
        Sleep()
        lbl4.Text = "Test Passed"
        pic4.Image = ilIcons.Images("check")
        lbl4.Visible = True
        pic4.Visible = True

' Success and every failure path end here.
ErrHandler:
        Me.Cursor = Cursors.Default
        System.Threading.Thread.Sleep(250)
        cmdClose.Enabled = True

        db.dbCON.Close()
        db = Nothing

        ' Called on each exit that reaches this label, whatever the result.
        gDocument.Changed()
        Exit Sub

ErrHandlerErr:
        ' After the runtime error message, control continues into the same cleanup as a normal
        ' exit.
        MessageBox.Show(Err.Description, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        GoTo ErrHandler
    End Sub

    ''' <summary>
    ''' Pauses 500 ms, then pumps messages so label and icon changes repaint between stages. A run
    ''' where both tables already exist calls this seven times, which blocks the form for about 3.5
    ''' seconds plus the final 250 ms.
    ''' </summary>
    Private Sub Sleep()
        System.Threading.Thread.Sleep(500)
        Application.DoEvents()
    End Sub

End Class
