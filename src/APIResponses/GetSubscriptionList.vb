' Turns a subscription-list SOAP reply into plain objects. The constructor passes the raw SOAP
' string to the base class. The Deserialize override takes the parsed XmlDocument and maps it onto
' the getSubScriptionListRsp classes with XmlSerializer. It then copies each record into a
' SubscriptionInfo, converting text counts, 14-digit timestamps, integer codes and the name and
' amount sub-lists on the way. RecordSum and SubscriptionInfos hold the results. RecordSum is
' copied as sent and is not compared with the number of records.
Namespace APIResponses

    Public Class GetSubscriptionList
        Inherits APIResponse

        ''' <summary>
        ''' Converted from the reply's recordSum text, so "12" gives 12. CInt rounds a fractional
        ''' string to the nearest even integer, so "2.5" gives 2. An absent recordSum (Nothing)
        ''' gives 0.
        ''' </summary>
        Public RecordSum As Integer
        ''' <summary>
        ''' Replaced by a new empty list at the start of each Deserialize call, so records do not
        ''' pile up across calls. If a later step throws, the list holds the records added up to
        ''' that point.
        ''' </summary>
        Public SubscriptionInfos As List(Of GetSubscriptionList.SubscriptionInfo)

        Public Sub New(ByVal SoapXML As String)
            MyBase.New(SoapXML)

        End Sub

        Protected Overrides Sub Deserialize(ByVal SoapXML As System.Xml.XmlDocument)
            Me.SubscriptionInfos = New List(Of GetSubscriptionList.SubscriptionInfo)

            ' The document is written back out as text and read again through an XmlReader over
            ' UTF-8 bytes, because XmlSerializer.Deserialize has no overload that takes an
            ' XmlDocument.
            Dim xmlString As String = SoapXML.OuterXml
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(xmlString)
            Dim uStream As System.IO.MemoryStream = New System.IO.MemoryStream(byteArray)
            Dim reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(uStream)
            Dim responseSerial As New System.Xml.Serialization.XmlSerializer(GetType(GetSubscriptionListResponse.getSubScriptionListRsp), "getSubScriptionListRsp")
            ' A root other than getSubScriptionListRsp in the sdp namespace throws to the caller.
            Dim getSubScriptionListRsp As GetSubscriptionListResponse.getSubScriptionListRsp = DirectCast(responseSerial.Deserialize(reader), GetSubscriptionListResponse.getSubScriptionListRsp)

            ' Any exception below reaches the caller, so a reply that cannot be read is never
            ' taken for a shorter list.
            ' Non-numeric recordSum throws here.
            Me.RecordSum = CInt(getSubScriptionListRsp.recordSum)

            ' A reply without a subScriptionInfos element leaves the array Nothing. If substitutes
            ' an empty array, so RecordSum is still set and the list stays empty.
            For Each s As GetSubscriptionListResponse.getSubScriptionListRspSubScriptionInfosSubScriptionInfo In If(getSubScriptionListRsp.subScriptionInfos, {})
                Dim info As New GetSubscriptionList.SubscriptionInfo()

                info.OrderKey = s.orderKey
                info.UserID = s.userID
                info.ProductID = s.productID
                info.ParentID = s.parentID
                ' Non-numeric parentType throws.
                info.ParentType = CInt(s.parentType)
                info.spID = s.spID
                ' A subTime that is missing or is not 14 digits in yyyyMMddHHmmss order is
                ' swallowed here, which leaves SubTime at DateTime's default minimum value. The
                ' same holds for the other four time fields below.
                Try
                    info.SubTime = Date.ParseExact(s.subTime, "yyyyMMddHHmmss", Nothing)
                Catch ex As Exception
                End Try
                Try
                    info.UnsubTime = Date.ParseExact(s.unSubTime, "yyyyMMddHHmmss", Nothing)
                Catch ex As Exception
                End Try
                Try
                    info.NextChargeTime = Date.ParseExact(s.nextChargeTime, "yyyyMMddHHmmss", Nothing)
                Catch ex As Exception
                End Try
                ' Only 1 sets auto-extend. A 0, any other number, or an absent element (which
                ' deserialises as 0) gives False.
                info.IsAutoExtend = (s.isAutoExtend = 1)
                ' CType does not check enum membership, so a state of 7 becomes an unnamed
                ' SubscriptionStates value rather than an error. PayType and ChannelID below
                ' behave the same way.
                info.SubscriptionState = CType(s.subScriptionState, GetSubscriptionList.SubscriptionInfo.SubscriptionStates)
                info.PayType = CType(s.payType, GetSubscriptionList.SubscriptionInfo.PayTypes)
                info.SrcProductID = s.srcProductID
                info.ChannelID = CType(s.channelID, APICalls.Channels)
                Try
                    info.SubApplyTime = Date.ParseExact(s.subApplyTime, "yyyyMMddHHmmss", Nothing)
                Catch ex As Exception
                End Try
                Try
                    info.SubExpireTime = Date.ParseExact(s.subExpireTime, "yyyyMMddHHmmss", Nothing)
                Catch ex As Exception
                End Try

                ' A record missing productNames, productDescs, parentNames, spNames or
                ' amountInfos reads as an empty list.
                For Each pn As GetSubscriptionListResponse.getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductNamesProductName In If(s.productNames, {})
                    Dim nm As New GetSubscriptionList.SubscriptionInfo.Name
                    nm.c = pn.name
                    nm.Value = pn.value
                    ' nm.LangInfo always exists from its field initialiser; a missing
                    ' pn.langInfo leaves its language and country Nothing.
                    nm.LangInfo.Language = pn.langInfo?.language
                    nm.LangInfo.Country = pn.langInfo?.country
                    info.ProductNames.Add(nm)
                Next

                For Each pn As GetSubscriptionListResponse.getSubScriptionListRspSubScriptionInfosSubScriptionInfoProductDescsProductDesc In If(s.productDescs, {})
                    Dim nm As New GetSubscriptionList.SubscriptionInfo.Name
                    nm.c = pn.name
                    nm.Value = pn.value
                    nm.LangInfo.Language = pn.langInfo?.language
                    nm.LangInfo.Country = pn.langInfo?.country
                    info.ProductDescriptions.Add(nm)
                Next

                For Each pn As GetSubscriptionListResponse.getSubScriptionListRspSubScriptionInfosSubScriptionInfoParentNamesParentName In If(s.parentNames, {})
                    Dim nm As New GetSubscriptionList.SubscriptionInfo.Name
                    nm.c = pn.name
                    nm.Value = pn.value
                    nm.LangInfo.Language = pn.langInfo?.language
                    nm.LangInfo.Country = pn.langInfo?.country
                    info.ParentNames.Add(nm)
                Next

                For Each pn As GetSubscriptionListResponse.getSubScriptionListRspSubScriptionInfosSubScriptionInfoSpNamesSpName In If(s.spNames, {})
                    Dim nm As New GetSubscriptionList.SubscriptionInfo.Name
                    nm.c = pn.name
                    nm.Value = pn.value
                    nm.LangInfo.Language = pn.langInfo?.language
                    nm.LangInfo.Country = pn.langInfo?.country
                    info.spNames.Add(nm)
                Next

                For Each ai As GetSubscriptionListResponse.getSubScriptionListRspSubScriptionInfosSubScriptionInfoAmountInfosAmountInfo In If(s.amountInfos, {})
                    Dim amount As New GetSubscriptionList.SubscriptionInfo.AmountInfo
                    amount.ObjectID = ai.objectID
                    amount.ObjectType = ai.objectType
                    amount.TotalAmount = ai.totalAmount
                    ' Unit and UsableAmount go through CInt and CLng, and a value that cannot be
                    ' converted throws out of Deserialize. TotalAmount is assigned directly.
                    amount.Unit = CInt(ai.unit)
                    amount.UsableAmount = CLng(ai.usableAmount)
                    info.AmountInfos.Add(amount)
                Next

                ' Records are appended in reply order, so SubscriptionInfos keeps the order of the
                ' subScriptionInfo elements.
                Me.SubscriptionInfos.Add(info)
            Next
        End Sub

        ''' <summary>
        ''' One subscription record in caller-facing form, with typed dates, a Boolean, enum codes,
        ''' and lists for the localised name sets and amounts.
        ''' </summary>
        Public Class SubscriptionInfo

            Public OrderKey As String
            Public UserID As String
            Public ProductID As String
            Public ProductNames As List(Of SubscriptionInfo.Name)
            Public ProductDescriptions As List(Of SubscriptionInfo.Name)
            Public ParentID As String
            Public ParentType As Integer
            Public ParentNames As List(Of SubscriptionInfo.Name)
            Public spID As String
            Public spNames As List(Of SubscriptionInfo.Name)
            Public SubTime As DateTime
            Public UnsubTime As DateTime
            Public NextChargeTime As DateTime
            Public IsAutoExtend As Boolean
            Public SubscriptionState As SubscriptionInfo.SubscriptionStates
            Public PayType As SubscriptionInfo.PayTypes
            Public SrcProductID As String
            Public ChannelID As APICalls.Channels
            Public SubApplyTime As DateTime
            Public SubExpireTime As DateTime
            Public AmountInfos As List(Of SubscriptionInfo.AmountInfo)

            ''' <summary>
            ''' Creates all five lists up front so Deserialize can Add to them directly. A record
            ''' with no names or amounts therefore has empty lists rather than Nothing.
            ''' </summary>
            Public Sub New()
                Me.ProductNames = New List(Of Name)
                Me.ProductDescriptions = New List(Of Name)
                Me.ParentNames = New List(Of Name)
                Me.spNames = New List(Of Name)
                Me.AmountInfos = New List(Of AmountInfo)
            End Sub

            ''' <summary>
            ''' A localised text entry. Deserialize fills c from the reply's name and Value from its
            ''' value.
            ''' </summary>
            Public Class Name
                Public c As String
                Public Value As String
                Public LangInfo As New CLangInfo

                Public Class CLangInfo
                    Public Language As String
                    Public Country As String
                End Class
            End Class

            ''' <summary>
            ''' The values match the integer subScriptionState codes in the reply, which are cast
            ''' straight onto this enum. An absent code reads as 0, which is ToTakeEffect.
            ''' </summary>
            Public Enum SubscriptionStates
                ToTakeEffect = 0
                Normal = 1
                Paused = 2
                Canceled = 3
                Expired = 4
                InGracePeriod = 5
                InChargeFreePeriod = 6
            End Enum

            ''' <summary>
            ''' The numbering follows the reply's payType codes, hence the jump from 1 to 18. An
            ''' absent payType reads as 0, which is MobilePhone.
            ''' </summary>
            Public Enum PayTypes
                MobilePhone = 0
                BonusPoints = 1
                GiftCard = 18
            End Enum

            ''' <summary>
            ''' Amount figures for one record. Unit and UsableAmount are numeric, while TotalAmount
            ''' is kept as a String.
            ''' </summary>
            Public Class AmountInfo
                Public ObjectID As String
                Public ObjectType As String
                Public TotalAmount As String
                Public Unit As Integer
                Public UsableAmount As Long
            End Class
        End Class
    End Class
End Namespace
