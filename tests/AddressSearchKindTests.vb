Imports Xunit

Public Class AddressSearchKindTests
    <Fact>
    Public Sub KindsFollowDeclarationOrder()
        Assert.Equal(0, CInt(AddressSearchKind.지번))
        Assert.Equal(2, CInt(AddressSearchKind.API))
    End Sub
End Class
