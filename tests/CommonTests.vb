''' <summary>
''' The conversions that frmMain reads its stored options with.
''' </summary>
Public Class CommonTests

    ''' <summary>
    ''' 2147483648 is one past Integer.MaxValue, so it overflows and ToInt gives the default -1.
    ''' </summary>
    <Theory>
    <InlineData("7", 7)>
    <InlineData("2147483648", -1)>
    Public Sub ToInt_ReadsWholeNumbersElseGivesTheDefault(ByVal strValue As String, ByVal intExpected As Integer)
        Assert.Equal(intExpected, Common.ToInt(strValue, -1))
    End Sub

    <Fact>
    Public Sub ToEnum_ReadsStoredNumbersElseGivesTheDefault()
        ' Minimized is FormWindowState value 1; a non-numeric string falls back to Normal.
        Assert.Equal(FormWindowState.Minimized, Common.ToEnum("1", FormWindowState.Normal))
        Assert.Equal(FormWindowState.Normal, Common.ToEnum("kaputt", FormWindowState.Normal))
    End Sub
End Class
