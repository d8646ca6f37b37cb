' Runs a fixed sequence of database checks when the form is first shown and reports each one on
' screen: connect, create a scratch table, insert a row, then drop the table. Each step shows its
' label and icon, calls lTest, then swaps in a check or error image. On success it shows the time
' from lTest.LastDuration, and on failure it shows lTest.ErrorMessage as a tooltip. A failed
' connect or create skips the later steps, but a failed insert still lets the drop run. Everything
' runs on the UI thread, with Sleep pumping messages so each change repaints.
Imports System.Threading

Public Class frmDatabaseTest

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shown fires after the form is first displayed, so the empty layout is already painted before
    ''' the blocking test starts.
    ''' </summary>
    Private Sub frmDatabaseTest_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Call RunTest()
    End Sub

    ''' <summary>
    ''' Runs the test.
    ''' </summary>
    Private Sub RunTest()
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        ' Refresh and DoEvents paint the wait cursor and current state before the thread blocks in
        ' the test.
        Application.DoEvents()
        Thread.Sleep(50)

        'connect to database
        lbl1.Text = "Connecting database ..."
        lbl1.Visible = True
        pic1.Visible = True
        Call Sleep()

        ' Every later step needs the open connection; if opening fails, only the error icon and
        ' tooltip appear and Close is not called.
        If lTest.Open Then
            lbl1.Text = "Connecting database: passed!"
            pic1.Image = Me.ilIcons.Images("check")
            ' GetDuration reads lTest.LastDuration, so it must run right after the matching lTest
            ' call, before any other query replaces that value.
            lblTime1.Text = GetDuration()
            lblTime1.Visible = True
            Me.picTimer1.Visible = True
            Call Sleep()

            'create table
            lbl2.Text = "CREATE TABLE test ..."
            lbl2.Visible = True
            pic2.Visible = True
            Call Sleep()

            'drop table - incase exists
            lTest.Query("DROP TABLE CONTESTTMPTEMP")

            ' The earlier DROP result is ignored; it only removes a table left by a previous run,
            ' so CREATE does not fail because the table already exists.
            If lTest.Query("CREATE TABLE CONTESTTMPTEMP (col1 int, col2 char(25))") Then
                lbl2.Text = "CREATE TABLE test: passed!"
                pic2.Image = Me.ilIcons.Images("check")
                lblTime2.Text = GetDuration()
                lblTime2.Visible = True
                Me.picTimer2.Visible = True
                Call Sleep()

                'insert into table
                lbl3.Text = "INSERT test ..."
                lbl3.Visible = True
                pic3.Visible = True
                Call Sleep()

                If lTest.Query("INSERT INTO CONTESTTMPTEMP (col1,col2) VALUES ('1','data')") Then
                    lbl3.Text = "INSERT test: passed!"
                    pic3.Image = Me.ilIcons.Images("check")
                    lblTime3.Text = GetDuration()
                    lblTime3.Visible = True
                    Me.picTimer3.Visible = True
                    Call Sleep()
                Else
                    lbl3.Text = "INSERT test: failed!"
                    pic3.Image = Me.ilIcons.Images("error")
                    ToolTip1.ToolTipTitle = "Insert Record Failed"
                    ToolTip1.SetToolTip(picw3, lTest.ErrorMessage)
                    picw3.Visible = True
                    Call Sleep()
                End If

                'drop table
                lbl4.Text = "DROP TABLE test ..."
                lbl4.Visible = True
                Me.pic4.Visible = True
                Call Sleep()

                ' This runs whether or not the insert passed, so the scratch table is removed
                ' whenever creation succeeded.
                If lTest.Query("DROP TABLE CONTESTTMPTEMP") Then
                    lbl4.Text = "DROP TABLE test: passed!"
                    Me.pic4.Image = Me.ilIcons.Images("check")
                    lblTime4.Text = GetDuration()
                    lblTime4.Visible = True
                    Me.picTimer4.Visible = True
                    Call Sleep()
                Else
                    'drop table
                    lbl4.Text = "DROP TABLE test: failed!"
                    Me.pic4.Image = Me.ilIcons.Images("error")
                    ToolTip1.ToolTipTitle = "Drop Table Failed"
                    ToolTip1.SetToolTip(picw4, lTest.ErrorMessage)
                    picw4.Visible = True
                    Call Sleep()
                End If
            Else
                'create table
                lbl2.Text = "CREATE TABLE test: failed!"
                Me.pic2.Image = Me.ilIcons.Images("error")
                ToolTip1.ToolTipTitle = "Create Table Failed"
                ToolTip1.SetToolTip(picw2, lTest.ErrorMessage)
                picw2.Visible = True
                Call Sleep()
            End If

            'Close the connection - disconnect.
            lTest.Close()
        Else
            'Connect to database
            lbl1.Text = "Connecting database: failed!"
            pic1.Image = Me.ilIcons.Images("error")
            ToolTip1.ToolTipTitle = "Connect Database Failed"
            ToolTip1.SetToolTip(picw1, lTest.ErrorMessage)
            picw1.Visible = True
        End If

        Call Sleep()

        Me.Cursor = Cursors.Default
        Thread.Sleep(250)
        'Enable the close button!
        cmdClose.Enabled = True
    End Sub

    ''' <summary>
    ''' Gets the test duration.
    ''' </summary>
    ''' <returns>The query duration as string.</returns>
    Private Function GetDuration() As String
        ' A zero duration is shown as "<0 ms"; a duration of 12, for example, is shown as "12 ms".
        If lTest.LastDuration = 0 Then
            Return "<0 ms"
        End If
        Return lTest.LastDuration.ToString() & " ms"
    End Function

    ''' <summary>
    ''' Sleep for half a second.
    ''' </summary>
    Private Sub Sleep()
        'sleep for a moment.
        Thread.Sleep(500)
        ' Without DoEvents, the label and icon changes would stay queued and not appear until
        ' RunTest returned.
        Application.DoEvents()
    End Sub

End Class
