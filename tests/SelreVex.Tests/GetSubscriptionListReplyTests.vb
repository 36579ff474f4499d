Imports SelreVex.APIResponses

''' <summary>
''' How GetSubscriptionList reads a getSubScriptionListRsp reply.
''' </summary>
Public Class GetSubscriptionListReplyTests

    ''' <summary>
    ''' Reads two records: the first has every part filled in, and the second has empty lists,
    ''' isAutoExtend 2 and state code 9.
    ''' </summary>
    <Fact>
    Public Sub ReadsDatesFlagsStateCodesNamesAndAmounts()
        ' Soap.Envelope with Nothing leaves out the Header element. The children of productName
        ' and amountInfo carry no sdp prefix, so the reader must look them up without a namespace.
        Dim rsp As New GetSubscriptionList(Soap.Envelope(Nothing,
            <sdp:getSubScriptionListRsp xmlns:sdp="http://www.sdp.com/schema/subscription/v1_0/local">
                <sdp:recordSum>2</sdp:recordSum>
                <sdp:subScriptionInfos>
                    <sdp:subScriptionInfo>
                        <sdp:orderKey>1</sdp:orderKey>
                        <sdp:productNames>
                            <sdp:productName><name>en</name><value>Daily news</value><langInfo><language>en</language><country>BD</country></langInfo></sdp:productName>
                        </sdp:productNames>
                        <sdp:productDescs/><sdp:parentNames/><sdp:spNames/>
                        <sdp:subTime>20261201093015</sdp:subTime>
                        <sdp:unSubTime>2026-12-02</sdp:unSubTime>
                        <sdp:isAutoExtend>1</sdp:isAutoExtend>
                        <sdp:subScriptionState>3</sdp:subScriptionState>
                        <sdp:channelID>3</sdp:channelID>
                        <sdp:amountInfos>
                            <sdp:amountInfo><objectID>sms</objectID><totalAmount>200</totalAmount><unit>2</unit><usableAmount>150</usableAmount></sdp:amountInfo>
                        </sdp:amountInfos>
                    </sdp:subScriptionInfo>
                    <sdp:subScriptionInfo>
                        <sdp:orderKey>2</sdp:orderKey>
                        <sdp:productNames/><sdp:productDescs/><sdp:parentNames/><sdp:spNames/><sdp:amountInfos/>
                        <sdp:isAutoExtend>2</sdp:isAutoExtend>
                        <sdp:subScriptionState>9</sdp:subScriptionState>
                    </sdp:subScriptionInfo>
                </sdp:subScriptionInfos>
            </sdp:getSubScriptionListRsp>))

        Assert.Equal(2, rsp.RecordSum)
        Assert.Equal(2, rsp.SubscriptionInfos.Count)
        Dim first As GetSubscriptionList.SubscriptionInfo = rsp.SubscriptionInfos(0)
        ' subTime 20261201093015 is read as yyyyMMddHHmmss, which gives 2026-12-01 09:30:15.
        Assert.Equal(New Date(2026, 12, 1, 9, 30, 15), first.SubTime)
        ' A date that is not 14 digits stays unset and keeps the record.
        Assert.Equal(Date.MinValue, first.UnsubTime)
        ' isAutoExtend 1 reads as True, and 2 in the second record reads as False.
        Assert.True(first.IsAutoExtend)
        Assert.Equal(GetSubscriptionList.SubscriptionInfo.SubscriptionStates.Canceled, first.SubscriptionState)
        ' channelID 3 must come back as Channels.USSD, so the reader maps the number straight onto
        ' that enum value.
        Assert.Equal(SelreVex.APICalls.Channels.USSD, first.ChannelID)
        Dim name As GetSubscriptionList.SubscriptionInfo.Name = Assert.Single(first.ProductNames)
        Assert.Equal("Daily news", name.Value)
        ' The country comes from the unprefixed langInfo element nested in productName.
        Assert.Equal("BD", name.LangInfo.Country)
        Dim amount As GetSubscriptionList.SubscriptionInfo.AmountInfo = Assert.Single(first.AmountInfos)
        ' unit and usableAmount are read as numbers, usableAmount as a Long; totalAmount is
        ' present but this test does not check it.
        Assert.Equal(2, amount.Unit)
        Assert.Equal(150L, amount.UsableAmount)

        Dim second As GetSubscriptionList.SubscriptionInfo = rsp.SubscriptionInfos(1)
        Assert.False(second.IsAutoExtend)
        ' The state code 9 is stored as given rather than refused, as reading it back through CInt
        ' shows.
        Assert.Equal(9, CInt(second.SubscriptionState))
    End Sub

    ''' <summary>
    ''' Records may leave out the list elements: the second record has only orderKey and
    ''' productNames, and its productName has no langInfo.
    ''' </summary>
    <Fact>
    Public Sub MissingOptionalPartsReadAsEmpty()
        Dim rsp As New GetSubscriptionList(Soap.Envelope(Nothing,
            <sdp:getSubScriptionListRsp xmlns:sdp="http://www.sdp.com/schema/subscription/v1_0/local">
                <sdp:recordSum>3</sdp:recordSum>
                <sdp:subScriptionInfos>
                    <sdp:subScriptionInfo><sdp:orderKey>1</sdp:orderKey><sdp:productNames/><sdp:productDescs/><sdp:parentNames/><sdp:spNames/><sdp:amountInfos/></sdp:subScriptionInfo>
                    <sdp:subScriptionInfo><sdp:orderKey>2</sdp:orderKey>
                        <sdp:productNames><sdp:productName><name>en</name><value>Daily news</value></sdp:productName></sdp:productNames>
                    </sdp:subScriptionInfo>
                    <sdp:subScriptionInfo><sdp:orderKey>3</sdp:orderKey><sdp:productNames/><sdp:productDescs/><sdp:parentNames/><sdp:spNames/><sdp:amountInfos/></sdp:subScriptionInfo>
                </sdp:subScriptionInfos>
            </sdp:getSubScriptionListRsp>))

        ' All three records are kept in document order, including the second, which lacks most of
        ' the list elements.
        Assert.Equal({"1", "2", "3"}, rsp.SubscriptionInfos.Select(Function(s) s.OrderKey))
        Dim name As GetSubscriptionList.SubscriptionInfo.Name = Assert.Single(rsp.SubscriptionInfos(1).ProductNames)
        Assert.Equal("Daily news", name.Value)
        ' With no langInfo element, LangInfo is still an object whose Language is Nothing, so this
        ' line does not need a Nothing check on LangInfo itself.
        Assert.Null(name.LangInfo.Language)
        ' A missing amountInfos element gives an empty list, not Nothing.
        Assert.Empty(rsp.SubscriptionInfos(1).AmountInfos)

        ' No subScriptionInfos wrapper at all: no records.
        rsp = New GetSubscriptionList(Soap.Envelope(Nothing,
            <sdp:getSubScriptionListRsp xmlns:sdp="http://www.sdp.com/schema/subscription/v1_0/local">
                <sdp:recordSum>0</sdp:recordSum>
            </sdp:getSubScriptionListRsp>))
        Assert.Equal(0, rsp.RecordSum)
        Assert.Empty(rsp.SubscriptionInfos)
    End Sub

    ''' <summary>
    ''' A unit of kg cannot be read as a number. Unlike the unreadable unSubTime in the first test,
    ''' this makes the constructor throw InvalidCastException instead of keeping the record.
    ''' </summary>
    <Fact>
    Public Sub UnreadableRecordThrows()
        Assert.Throws(Of InvalidCastException)(
            Function() New GetSubscriptionList(Soap.Envelope(Nothing,
                <sdp:getSubScriptionListRsp xmlns:sdp="http://www.sdp.com/schema/subscription/v1_0/local">
                    <sdp:recordSum>1</sdp:recordSum>
                    <sdp:subScriptionInfos>
                        <sdp:subScriptionInfo><sdp:orderKey>1</sdp:orderKey>
                            <sdp:amountInfos><sdp:amountInfo><objectID>sms</objectID><unit>kg</unit><usableAmount>1</usableAmount></sdp:amountInfo></sdp:amountInfos>
                        </sdp:subScriptionInfo>
                    </sdp:subScriptionInfos>
                </sdp:getSubScriptionListRsp>)))
    End Sub

    ''' <summary>
    ''' The constructor checks the name of the body's root element and refuses a
    ''' subscribeProductResponse with InvalidOperationException, even inside a well-formed envelope.
    ''' </summary>
    <Fact>
    Public Sub OtherRootThrows()
        Assert.Throws(Of InvalidOperationException)(
            Function() New GetSubscriptionList(Soap.Envelope(Nothing,
                <m:subscribeProductResponse xmlns:m="http://www.csapi.org/schema/parlayx/subscribe/manage/v1_0/local"/>)))
    End Sub

End Class
