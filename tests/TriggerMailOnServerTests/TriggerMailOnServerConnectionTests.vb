' What a failed run leaves open on the mail server.

Partial Public Class TriggerMailOnServerTests

    ''' <summary>The established (01) connections to port 110 (006E) on this machine, from /proc/net/tcp.</summary>
    Private Shared Function OpenPopConnections() As Integer
        Return File.ReadAllLines("/proc/net/tcp").Skip(1).Select(Function(l) l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)).Count(Function(f) f(2).EndsWith(":006E") AndAlso f(3) = "01")
    End Function

    <Fact>
    Public Sub A_run_that_fails_after_connecting_closes_its_connection()
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Dim before As Integer = OpenPopConnections()
        ' a sender pattern that is no regular expression fails the run after the login
        Assert.False(NewTrigger().Execute(Properties(StoredData("secret", "(alice", "", "1"))))
        Assert.Equal(before, OpenPopConnections())
    End Sub

End Class
