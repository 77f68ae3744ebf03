Imports Cyvotor.CF
Imports Xunit

''' <summary>
''' The item list's own rules (001_CyvotorCF CF_ItemCode): the code btnCreate makes for a group, the
''' two inverse unit factors and the line that shows them, and the item name led by its group name.
''' </summary>
Public Class CFTests

    Public Sub New()
        AppDomain.CurrentDomain.SetData("DataDirectory", SqlServerFixture.BinDir)
    End Sub

    <Fact>
    Public Sub NextItemID_FollowsTheHighestNumberOfTheGroupOrOfAllCodes()
        Dim _IDs As String() = {"NG-0001", "NG-0009", "NG-00A1", "XX-0100", "C"}
        ' By group: only the group's prefix followed by digits counts, padded to the whole length.
        Assert.Equal("NG-0010", CF_ItemCode.NextItemID("NG-", _IDs, 7, True))
        ' Across the list: the trailing number of every code counts.
        Assert.Equal("NG-0101", CF_ItemCode.NextItemID("NG-", _IDs, 7, False))
        ' The first code of an empty group, and a number that outgrows the length is not cut.
        Assert.Equal("NG-01", CF_ItemCode.NextItemID("NG-", New String() {}, 5, True))
        Assert.Equal("AB100", CF_ItemCode.NextItemID("AB", New String() {"AB99"}, 4, True))
    End Sub

    <Fact>
    Public Sub Factors_AreEachOthersInverseAndShowBothWays()
        Assert.Equal(0.041667D, CF_ItemCode.FactorInverse(24D))
        Assert.Equal(24D, CF_ItemCode.FactorInverse(0.041667D), 3)
        Assert.Equal(0D, CF_ItemCode.FactorInverse(0D))
        Assert.Equal("1 THUNG = 24 CHAI; 1 CHAI = 0.041667 THUNG", CF_ItemCode.FactorText("THUNG", "CHAI", 24D, 0.041667D))
        Assert.Equal("", CF_ItemCode.FactorText("THUNG", "", 24D, 0.041667D))
    End Sub

    <Fact>
    Public Sub ItemName_IsLedByTheGroupNameOnce()
        Assert.Equal("Bia lon 330ml", CF_ItemCode.ItemNameOf("Bia", "lon 330ml"))
        Assert.Equal("Bia lon 330ml", CF_ItemCode.ItemNameOf("Bia", "Bia lon 330ml"))
        Assert.Equal("lon 330ml", CF_ItemCode.ItemNameOf("", "lon 330ml"))
    End Sub
End Class
