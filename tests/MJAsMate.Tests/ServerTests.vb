Imports System.Net

''' <summary>
''' The AS server calls every screen rests on, and their error paths.
''' </summary>
Public Class ServerTests

    Public Sub New()
        SignIn()
        ResetSample()
    End Sub

    <Fact>
    Public Sub QueriesAnswerRowsOrEmptyOrError()
        Dim sHead As String = DbName & vbTab & "U01" & vbTab & "002" & vbTab & "2" & vbCr
        Assert.Equal("s1001" & vbTab & "한빛식당" & vbCr, GetSQLResult(sHead & "SELECT s.code, c.compname FROM aslist_m s, customer c WHERE s.ccode = c.code AND s.code = 1001"))
        Assert.Equal("s", GetSQLResult(sHead & "SELECT code, name FROM product WHERE code = 'none'"))
        Assert.StartsWith("e", GetSQLResult(sHead & "SELECT nothing FROM nowhere"))
        Assert.Equal("U01", GetRecordSVR("aslist_m", "charge", "code = 1003"))
        Assert.Equal("", GetRecordSVR("aslist_m", "charge", "code = 1001"))
        Assert.Equal("", GetRecordSVR("aslist_m", "charge", "code = 9999"))
        Assert.Equal("", GetRecordSVR("nowhere", "charge"))
        ' A reply longer than one read comes whole, and each call lets its connection go.
        Assert.Equal("s" & New String("가"c, 20000) & vbCr, GetSQLResult(sHead & "SELECT REPEAT('가', 20000)"))
        Dim nHandles As Integer = IO.Directory.GetFileSystemEntries("/proc/self/fd").Length
        For i As Integer = 1 To 10
            GetSQLResult(sHead & "SELECT 1")
        Next
        Assert.InRange(IO.Directory.GetFileSystemEntries("/proc/self/fd").Length, 0, nHandles + 2)

        SockIp = IPAddress.Parse("127.0.0.3")
        Assert.StartsWith("e", GetSQLResult(sHead & "SELECT 1, 2"))
        Assert.Equal("", GetRecordSVR("aslist_m", "charge", "code = 1003"))
    End Sub

    <Fact>
    Public Sub ClaimAndGiveBack()
        Assert.True(SendChois("1001", "1"))
        Assert.Equal("U01", GetRecordSVR("aslist_m", "charge", "code = 1001"))
        ' Claimed already, or given back by another user: refused.
        Assert.False(SendChois("1001", "1"))
        g_sLogginUCode = "U02"
        Assert.False(SendChois("1001", "2"))
        g_sLogginUCode = "U01"
        Assert.True(SendChois("1001", "2"))
        Assert.Equal("", GetRecordSVR("aslist_m", "charge", "code = 1001"))

        SockIp = IPAddress.Parse("127.0.0.3")
        Assert.False(SendChois("1002", "1"))
    End Sub
End Class
