' Supplies a ready-built Notations for each intent, building the Radar vocabulary once and caching
' it in a shared dictionary so later requests return the same instance. GetRadar fills the
' category maps, token first and display symbol second, and passes them with the operator maps
' from the small Get helpers to the Notations constructor. That constructor merges fields,
' booleans and instrumentless fields into one map. An intent without a case gets a new, uncached,
' empty Notations on each call.
Namespace Rules
    Public Class NotationsFactory

        ''' <summary>
        ''' Radar is the only intent; it selects the vocabulary built by GetRadar.
        ''' </summary>
        Enum Intent
            Radar
        End Enum

        ''' <summary>
        ''' Shared by all callers for the life of the process. Only Radar is stored here, so that
        ''' instance and the combo widths it caches are reused.
        ''' </summary>
        Private Shared _dic As New Dictionary(Of NotationsFactory.Intent, Notations)

        Public Shared Function GetNotations(ByVal mIntent As NotationsFactory.Intent) As Notations

            Select Case mIntent
                Case NotationsFactory.Intent.Radar
                    Return NotationsFactory.GetRadar
            End Select

            ' Reached only for an intent without a case; each such call returns a new Notations
            ' whose maps are all empty.
            Return New Notations

        End Function

        ''' <summary>
        ''' Math tokens are single characters, which CreateInfix needs to split them from adjacent
        ''' words, e.g. Close*2 gives Close, *, 2.
        ''' </summary>
        Private Shared Function GetMath() As Map
            Dim mMath As New Map
            With mMath
                .Add("+", "Plus")
                .Add("-", "Minus")
                .Add("/", "Divide")
                .Add("*", "Multiply")
            End With
            Return mMath
        End Function

        ''' <summary>
        ''' Logical tokens are lowercase words, so CreateInfix keeps them inside words: they need
        ''' whitespace or brackets around them, and "Closeand" is read as one unknown word.
        ''' </summary>
        Private Shared Function GetLogical() As Map
            Dim mLogical As New Map
            With mLogical
                .Add("and", "AND")
                .Add("or", "OR")
            End With
            Return mLogical
        End Function

        ''' <summary>
        ''' The tokens &gt;=, &lt;= and &lt;&gt; cannot be matched one character at a time; they
        ''' reach Parse only because CreateInfix rejoins them from &gt;, &lt; and =.
        ''' </summary>
        Private Shared Function GetComparison() As Map
            Dim mComparison As New Map
            With mComparison
                .Add(">", "Greater than")
                .Add(">=", "Greater than or Equals")
                .Add("<", "Less than")
                .Add("<=", "Less than or Equals")
                .Add("=", "Equal to")
                .Add("<>", "Not Equal to")
            End With
            Return mComparison
        End Function

        ''' <summary>
        ''' Fields used without an instrument prefix; merged into the all-symbols map and also kept
        ''' alone for IsSymbolWithoutInstrument.
        ''' </summary>
        Private Shared Function GetSansInstr() As Map
            Dim mSansInstr As New Map

            With mSansInstr
                .Add("totalseconds", "Total Seconds")
            End With

            Return mSansInstr
        End Function

        ''' <summary>
        ''' No unary operators are defined, so IsUnary is false for every input under the Radar
        ''' vocabulary.
        ''' </summary>
        Private Shared Function GetUnaries() As Map
            Return New Map
        End Function

        ''' <summary>
        ''' Returns the cached instance if there is one; otherwise it builds the maps, constructs
        ''' the Notations and stores it under Radar.
        ''' </summary>
        Private Shared Function GetRadar() As Notations
            If _dic.ContainsKey(NotationsFactory.Intent.Radar) Then Return _dic(NotationsFactory.Intent.Radar)
            ' Boolean fields are merged into the all-symbols map, so their tokens and labels must
            ' not repeat any pure or instrumentless field.
            Dim mBooleans As New Map
            With mBooleans
                .Add("IsWeekly", "Is Weekly")
                .Add("IsOptionATM", "Is Option ATM")
                .Add("IsOptionJITM", "Is Option JITM")
                .Add("IsOptionJOTM", "Is Option JOTM")
                .Add("IsOption", "Is Option")
                .Add("IsFuture", "Is Future")
                .Add("HasOption", "Has Option")
                .Add("HasFuture", "Has Future")
                .Add("HasAlternate", "Has Alternate")
                .Add("HasNextExpiryFuture", "Has Next Expiry Future")
                .Add("HasNextExpiryOption", "Has Next Expiry Option")
                .Add("HasNextStrikeOption", "Has Next Strike Option")
                .Add("HasPreviousExpiryFuture", "Has Previous Expiry Future")
                .Add("HasPreviousExpiryOption", "Has Previous Expiry Option")
                .Add("HasPreviousStrikeOption", "Has Previous Strike Option")
            End With

            ' Instrument tokens appear only as prefix segments of a dotted path, e.g.
            ' NextExpiryFuture.OpenInterest. They stay out of the all-symbols map, so Parse
            ' rejects a bare instrument token.
            Dim mInstruments As New Map
            With mInstruments
                .Add("Future", "Future")
                .Add("Asset", "Asset")
                .Add("AtmWeeklyCallOption", "ATM Weekly Call Option")
                .Add("AtmCallOption", "ATM Call Option")
                .Add("JustItmCallOption", "Just ITM Call Option")
                .Add("JustOtmCallOption", "Just OTM Call Option")
                .Add("AtmWeeklyPutOption", "ATM Weekly Put Option")
                .Add("AtmPutOption", "ATM Put Option")
                .Add("JustItmPutOption", "Just ITM Put Option")
                .Add("JustOtmPutOption", "Just OTM Put Option")
                .Add("NextExpiryFuture", "Next Expiry Future")
                .Add("PreviousExpiryFuture", "Previous Expiry Future")
                .Add("NextExpiryOption", "Next Expiry Option")
                .Add("PreviousExpiryOption", "Previous Expiry Option")
                .Add("HigherStrikeOption", "Higher Strike Option")
                .Add("LowerStrikeOption", "Lower Strike Option")
                .Add("MirrorFromAtmOption", "Mirror From ATM Option")
                .Add("ComplementaryOption", "Complementary Option")
                .Add("Alternate", "Alternate")
            End With

            Dim mPureSymbols As New Map
            With mPureSymbols
                ' In these fields the token and the display symbol are identical.
                .AddRange({"Volume", "Open", "High", "Low", "Close", "BuyQty1", "BuyQty2", "BuyQty3", "BuyQty4", "BuyQty5", "SellQty1", "SellQty2", "SellQty3", "SellQty4", "SellQty5", "BuyLots1", "BuyLots2", "BuyLots3", "BuyLots4", "BuyLots5", "SellLots1", "SellLots2", "SellLots3", "SellLots4", "SellLots5", "Bid", "BuyPrice1", "BuyPrice2", "BuyPrice3", "BuyPrice4", "BuyPrice5", "Ask", "SellPrice1", "SellPrice2", "SellPrice3", "SellPrice4", "SellPrice5"})

                ' The remaining fields have spaced display symbols, e.g. token TradePrice shows as
                ' Trade Price; GetAllSymbols sorts by these labels, not by token.
                .Add("CostOfCarryPercent", "Cost Of Carry Percent")

                .Add("ChangeInIV", "Change In IV")
                .Add("IntrinsicValue", "Intrinsic Value")

                .Add("EstimatedClose", "Estimated Close")

                .Add("TradePrice", "Trade Price")
                .Add("TradeQty", "Trade Qty")
                .Add("TradeLots", "Trade Lots")
                .Add("TradeValueInLakhs", "Trade Value In Lakhs")
                .Add("ValueInLakhs", "Value In Lakhs")
                .Add("AveragePrice", "Average Price")

                .Add("TotalBuyQty", "Total Buy Qty")
                .Add("TotalBuyLots", "Total Buy Lots")

                .Add("TotalSellQty", "Total Sell Qty")
                .Add("TotalSellLots", "Total Sell Lots")

                .Add("NetChangeRs", "Net Change Rs")
                .Add("NetChangePercent", "Net Change Percent")

                .Add("YesterdaysHigh", "Yesterdays High")
                .Add("YesterdaysLow", "Yesterdays Low")
                .Add("YesterdaysOpen", "Yesterdays Open")
                .Add("YesterdaysVolume", "Yesterdays Volume")
                .Add("YesterdaysValueInLakhs", "Yesterdays Value In Lakhs")

                .Add("High52W", "High of 52Week")
                .Add("Low52W", "Low of 52Week")

                .Add("OpenInterest", "Open Interest")
                .Add("HighOpenInterest", "High Open Interest")
                .Add("LowOpenInterest", "Low Open Interest")
                .Add("ChangeInOpenInterest", "Change In Open Interest")
                .Add("ChangeInOIPercent", "Change In OI Percent")
                .Add("YesterdaysOpenInterest", "Yesterdays Open Interest")

                .Add("UpperCircuitPrice", "Upper Circuit Price")
                .Add("LowerCircuitPrice", "Lower Circuit Price")

                .Add("ResistanceLevel1", "Resistance Level1")
                .Add("ResistanceLevel2", "Resistance Level2")
                .Add("ResistanceLevel3", "Resistance Level3")
                .Add("SupportLevel1", "Support Level1")
                .Add("SupportLevel2", "Support Level2")
                .Add("SupportLevel3", "Support Level3")
                .Add("PivotPoint", "Pivot Point")
                .Add("PivotBuySignal", "Pivot Buy Signal")
                .Add("PivotSellSignal", "Pivot Sell Signal")
                .Add("PivotBuyTarget", "Pivot Buy Target")
                .Add("PivotSellTarget", "Pivot Sell Target")

                .Add("GapUpPercent", "Gap Up Percent")
                .Add("GapDownPercent", "Gap Down Percent")
                .Add("GapUpFilledPercent", "Gap Up Filled Percent")
                .Add("GapDownFilledPercent", "Gap Down Filled Percent")

                .Add("PriorTradePrice", "Prior Trade Price")
                .Add("PriorTradeQty", "Prior Trade Qty")
                .Add("PriorTradeLots", "Prior Trade Lots")
                .Add("PriorVolume", "Prior Volume")
                .Add("PriorValueInLakhs", "Prior Value In Lakhs")

                .Add("PriorTotalBuyQty", "Prior Total Buy Qty")
                .Add("PriorTotalSellQty", "Prior Total Sell Qty")
                .Add("PriorTotalBuyLots", "Prior Total Buy Lots")
                .Add("PriorTotalSellLots", "Prior Total Sell Lots")

                .Add("PriorBuyPrice1", "Prior Buy Price1")
                .Add("PriorBuyQty1", "Prior Buy Qty1")
                .Add("PriorBuyLots1", "Prior Buy Lots1")
                .Add("PriorSellPrice1", "Prior Sell Price1")
                .Add("PriorSellQty1", "Prior Sell Qty1")
                .Add("PriorSellLots1", "Prior Sell Lots1")

                .Add("PriorHigh", "Prior High")
                .Add("PriorLow", "Prior Low")

                .Add("BidAskSpreadPercent", "BidAsk Spread Percent")

                .Add("IncrementQty", "Increment Qty")
                .Add("IncrementLots", "Increment Lots")
                .Add("IncrementValueInLakhs", "Increment Value In Lakhs")
                .Add("IncrementPrice", "Increment Price")
                .Add("IncrementIsBuy", "Increment IsBuy")
                .Add("IncrementIsSell", "Increment IsSell")

            End With

            ' The arguments are positional and must follow the constructor's order: pure symbols,
            ' booleans, instruments, unaries, instrumentless fields, math, logical, comparison.
            Dim n As Notations = New Notations(mPureSymbols, mBooleans, mInstruments, GetUnaries(), GetSansInstr(), GetMath(), GetLogical(), GetComparison())
            ' Stored before returning, so the next Radar request returns at the cache check at the
            ' top of GetRadar.
            _dic(NotationsFactory.Intent.Radar) = n
            Return n
        End Function

    End Class
End Namespace
