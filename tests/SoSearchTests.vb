Imports Xunit

Public Class SoSearchTests
    <Fact>
    Public Sub KindAboveTwelveOpensNoDialogAndReturnsNoCode()
        TestSupport.Host()
        Assert.True(String.IsNullOrEmpty(New clsSeek().SoSearch2("13").code))
    End Sub
End Class
