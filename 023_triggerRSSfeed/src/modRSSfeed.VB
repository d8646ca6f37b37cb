Module modRSSfeed
    Dim WithEvents lRSS As nsoftware.IPWorks.Rss

    Friend Function TriggerRSSfeed(ByVal Data() As String) As Object
        Try

            'This routine is used to trigger event subscribers based on whether or not the title of the feed has changed
            lRSS = New nsoftware.IPWorks.Rss

            With lRSS

                Dim i As Integer
                Dim vHistoryFile As String
                Dim vLastTitle As String
                Dim vCurrTitle As String

                .Config("CONFIG_SETTING")

                'Gets the feeds
                .GetFeed(Data(1))

                'Monitor RSS "feed has articles"
                If Data(2) = "ArticlesQuery" Then

                    If .Items.Count > 0 Then

                        Return True

                    End If

                    'Monitor RSS feed changes
                ElseIf Data(2) = "NewArticlesQuery" Then

                    vHistoryFile = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "Workflow" & gInstance & "_" & gWorkflowID & ".tmp")
                    vLastTitle = ""
                    vCurrTitle = ""

                    'Read the last feed history from file
                    If System.IO.File.Exists(vHistoryFile) Then

                        vLastTitle = System.IO.File.ReadAllText(vHistoryFile)

                    End If

                    For i = 0 To .Items.Count - 1

                        vCurrTitle = vCurrTitle & .Items(i).Guid & "|"

                    Next

                    'Do Hashing
                    vCurrTitle = CreateHash(vCurrTitle)

                    'Write current feed history to File
                    Call System.IO.File.WriteAllText(vHistoryFile, vCurrTitle)

                    'If the current and last hash are different
                    'Then return TRUE
                    If vCurrTitle <> vLastTitle And vCurrTitle <> "" Then

                        'Return TRUE
                        Return True

                    End If

                    'Monitor RSS "feed has at least Data(3) articles"
                ElseIf Data(2) = "ArticlesNumQuery" Then

                    If .Items.Count >= CInt(Data(3)) Then

                        Return True

                    End If

                    'Monitor RSS "feed has no articles"
                ElseIf Data(2) = "NoArticlesQuery" Then

                    If .Items.Count = 0 Then

                        Return True

                    End If

                End If

            End With

            Return False

        Catch ex As Exception

            LogMessage("Can't monitor RSS feed for trigger: " & gTriggerName & ": " & ex.Message, LogMessageEnum.eError, True)

            Return False

        End Try

    End Function

    Private Function CreateHash(ByVal strString As String) As String
        Try

            Dim bytes() As Byte
            Dim md5Hasher As System.Security.Cryptography.MD5CryptoServiceProvider
            Dim encoder As New System.Text.UnicodeEncoding()

            'First the string needs to be converted to bytes
            bytes = encoder.GetBytes(strString)

            md5Hasher = New System.Security.Cryptography.MD5CryptoServiceProvider()

            'Hash the bytes
            bytes = md5Hasher.ComputeHash(bytes)

            'Lastly return the computed hash
            Return Convert.ToBase64String(bytes)

        Catch ex As Exception

            'Fallback nothing
            Return ""

        End Try

    End Function

    'Routinw which set User Varibales
    Friend Sub SetUserVar(ByVal Dummy1 As String, ByVal Dummy2 As String)

    End Sub

End Module
