''' <summary>The JAN builders at their length limits and the price without tax (issue 5's rules).</summary>
Public Class RuleTests

    <Fact>
    Public Sub JanCodesAreBuiltUpToTwelveDigitsAndRefusedBeyond()
        gintJan2Hedda = 29
        gint下駄 = 20
        Assert.Equal(2999999999991L, MakeJAN2(9999, 999999))
        Assert.Equal(-1L, MakeJAN2(10000, 1))
        Assert.Equal(-1L, MakeJAN2(1, 1000000))
        Assert.Equal(2999999999991L, MakeJAN2_10(9999999999D))
        Assert.Equal(-1L, MakeJAN2_10(10000000000D))
        ' The cost plus the offset, floored: 1500.7 + 20 gives 001520.
        Assert.Equal("49-1234-001520-9", GetJAN1_下駄下文字(4912345678904L, 1500.7D))
        Assert.Equal("", GetJAN1_下駄下文字(491234567890L, 1500D))
        Assert.Equal("", GetJAN1_下駄下文字(4912345678904L, 999980D))
        Assert.Equal(4912340015001L, MakeJAN1_DKIN(4912345678904L, 1500D))
        Assert.Equal(0L, MakeJAN1_DKIN(4912345678904L, 1234567D))
        Assert.Equal(0L, MakeJAN1_DKIN(491234567890L, 1500D))
        ' A price or cost read with a scale or a fraction: 1980.00 as 1980, the cost 1500.70 floored.
        Assert.Equal(2900000019805L, MakeJAN2_10(1980.00D))
        Assert.Equal(4912340015001L, MakeJAN1_DKIN(4912345678904L, 1500.70D))
        gint下駄 = 0
    End Sub

    <Fact>
    Public Sub ThePriceWithoutTaxIsRoundedAsTheSystemSays()
        Dim tax As New cls共通.mclsTAX
        Assert.Equal(909D, tax.GetPriceWithoutTax(1000D, 10D, 0, 1))
        Assert.Equal(910D, tax.GetPriceWithoutTax(1000D, 10D, 0, 2))
        Assert.Equal(909D, tax.GetPriceWithoutTax(1000D, 10D, 0, 4))
        Assert.Equal(926D, tax.GetPriceWithoutTax(1000D, 8D, 0, 4))
        Assert.Equal(1000D, tax.GetPriceWithoutTax(1100D, 10D, 0, 2))
    End Sub

End Class
