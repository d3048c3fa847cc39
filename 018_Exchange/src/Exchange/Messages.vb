' Builds the request text sent to the exchange by filling square-bracket tokens in resource
' templates. In Quotation mode it fills the Msg1 template with credentials, ids, and the service
' id, version and type for PostData.SelectedProduct, then adds client details and product values
' as strings. It then loads the result into an XmlDocument, prunes or adds nodes by product
' category and type, and strips any tokens left over. Other modes fill the RequoteRequest template
' with the stored service id and comparison reference. All of it reads Integration.ClientInfo,
' Integration.Id and PostData.SelectedProduct, which must be set first.
Imports System.Text
Imports System.Text.RegularExpressions
Imports GalnoRix.Intergration

Namespace Exchange
Public Class Messages

    Private Sub SetMessageCommonData(ByRef body As StringBuilder)
        ' SecurityElement.Escape turns characters such as & and < into entities, so credentials
        ' cannot break the XML. StringBuilder.Replace replaces every occurrence of a token.
        body.Replace("[ExwebLoginid]", System.Security.SecurityElement.Escape(Integration.ClientInfo.UserName))
        body.Replace("[ExwebPassword]", System.Security.SecurityElement.Escape(Integration.ClientInfo.Password))

        ' Each message gets its own new GUID, separate from the session Id placed in
        ' [ExWebinitiator].
        body.Replace("[GUID]", Guid.NewGuid().ToString())
        body.Replace("[ExwebTimeStamp]", Now.ToString("yyyy-MM-ddTHH:mm:ss.ffff"))

        body.Replace("[ExWebinitiator]", Integration.Id.ToString)

        body.Replace("[response_location]", GetResponseLocation())

    End Sub

    Private Function _CreateExtranetLinkingMessage() As StringBuilder
        Dim body As New StringBuilder(My.Resources.Msg1)

        SetMessageCommonData(body)

        body.Replace("[ServiceID]", GetServiceIDQuote)
        body.Replace("[message_version]", GetMessageVersion())
        body.Replace("[message_type]", GetMessageType())

        Return body
    End Function

    Private Function CreateApplyMessage() As String
        ' Used for non-Quotation modes. The service id and transaction number come from the stored
        ' application data, and unlike the quotation path this text is neither parsed as XML nor
        ' stripped of leftover tokens.
        Dim body As New StringBuilder(My.Resources.RequoteRequest)

        SetMessageCommonData(body)


        body.Replace("[ServiceID]", Integration.ClientInfo.ApplicationData.TheirServiceId)
        body.Replace("[txn_num]", Integration.ClientInfo.ApplicationData.ComparisonRef)

        Return body.ToString
    End Function

    Public Function CreateExtranetLinkingMessage() As String

        Dim doc As New Xml.XmlDocument

        If Not Integration.ClientInfo.mode = Mode.Quotation Then
            Return CreateApplyMessage()
        End If

        ' String replacement comes before LoadXml because tokens such as [CiPart] expand into XML
        ' fragments. Node edits follow, and token stripping runs after them because it reloads the
        ' document.
        With _CreateExtranetLinkingMessage()

            Dim body As String = .ToString

            SetClientInfo(body)

            SetProductValues(body)

            doc.LoadXml(body)

            If PostData.SelectedProduct.Type = ProductType.CIC Then
                ' RemoveAll clears the children and attributes of the risk_cover holding a Death
                ' risk_event, but leaves the empty element in place.
                Dim deathCover As Xml.XmlNode = doc.SelectSingleNode("//risk_cover[.//risk_event = 'Death']")
                If Not deathCover Is Nothing Then deathCover.RemoveAll()
            End If

            If PostData.SelectedProduct.Category = ProductCategory.Family_Income_Benefit Then
                SetIncomeBenefit(doc)
            End If

            If PostData.SelectedProduct.Category = ProductCategory.Gifts_Inter_Vivos Then
                SetClientsForGiftsInterVivos(doc)
            End If

            removeUnwantedTokens(doc)

            If PostData.SelectedProduct.Category = ProductCategory.Free_Navigation Then
                ' The template must contain an m_content element here; otherwise SelectSingleNode
                ' returns Nothing and RemoveAll throws.
                doc.SelectSingleNode("//m_content").RemoveAll()
            End If


            Return doc.OuterXml
        End With
    End Function

    Private Shared Sub SetClientsForGiftsInterVivos(ByRef doc As Xml.XmlDocument)

        ' Only the holder's own client element keeps its content: a Client2 holder clears pc1, and
        ' any other holder clears pc2, each emptied in place rather than removed.
        If Integration.ClientInfo.InsuranceRequest.Holder = eClientInfoHolderInfo.Client2 Then
            If Not doc.SelectSingleNode("//ancestor-or-self::personal_client[@id=""pc1""]") Is Nothing Then
                doc.SelectSingleNode("//ancestor-or-self::personal_client[@id=""pc1""]").RemoveAll()
            End If
        Else
            If Not doc.SelectSingleNode("//ancestor-or-self::personal_client[@id=""pc2""]") Is Nothing Then
                doc.SelectSingleNode("//ancestor-or-self::personal_client[@id=""pc2""]").RemoveAll()
            End If
        End If
    End Sub

    Public Shared Function GetTotalAnnualIncome() As Decimal
        ' Sums Salary over all clients; an empty client list gives 0.
        Dim totalAnnualIncome As Decimal = 0
        For Each Client As Client In Integration.ClientInfo.Clients
            totalAnnualIncome += Client.Salary
        Next

        Return totalAnnualIncome
    End Function

    Private Shared Sub SetIncomeBenefit(ByRef doc As Xml.XmlDocument)
        Dim amountNode As Xml.XmlNode = doc.CreateNode(Xml.XmlNodeType.Element, "amount", "")
        amountNode.InnerText = Integration.ClientInfo.InsuranceRequest.BenefitAmount.ToString()
        Dim incomeNode As Xml.XmlNode = doc.CreateNode(Xml.XmlNodeType.Element, "income_benefit", "")
        incomeNode.AppendChild(amountNode)
        ' The new income_benefit/amount element goes under the first risk_cover in document order,
        ' and a document without one throws.
        doc.SelectSingleNode("//risk_cover").AppendChild(incomeNode)
    End Sub

    ''' <summary>
    ''' Joint holders fill C1, C2 and so on in list order. Client1 and Executor fill C1 from the
    ''' first client. Client2 also uses the first client, placed in C1 for GalnoRix and in C2
    ''' otherwise. Any other holder fills nothing.
    ''' </summary>
    Private Sub SetClientInfo(ByRef body As String)
        ' Client1, Executor and Client2 all read Clients.Item(0), so the list must not be empty.
        ' Each call returns a new string that replaces body.
        Select Case Integration.ClientInfo.InsuranceRequest.Holder
            Case eClientInfoHolderInfo.JointHolder
                ' Starts at 0 and is incremented before use, so the first client fills the C1
                ' tokens and the third fills C3.
                Dim count As Integer
                For Each Client As Client In Integration.ClientInfo.Clients
                    count += 1
                    body = ConvertClientFromXML(Client, count, body)
                Next
            Case eClientInfoHolderInfo.Client1, eClientInfoHolderInfo.Executor
                body = ConvertClientFromXML(Integration.ClientInfo.Clients.Item(0), 1, body)
            Case eClientInfoHolderInfo.Client2
                If Integration.ClientInfo.IntegrationType = eIntegrationType.GalnoRix Then
                    body = ConvertClientFromXML(Integration.ClientInfo.Clients.Item(0), 1, body)
                Else
                    body = ConvertClientFromXML(Integration.ClientInfo.Clients.Item(0), 2, body)
                End If
        End Select
    End Sub


    Private Sub removeUnwantedTokens(ByRef doc As Xml.XmlDocument)
        ' Removes any leftover token made of word characters, e.g. the [C2title] placeholder when
        ' only one client was filled. The document is reloaded from the edited text, so earlier
        ' node references no longer belong to it.
        doc.LoadXml(Regex.Replace(doc.OuterXml, "\[\w+\]", ""))
    End Sub


    Private Sub SetProductValues(ByRef body As String)

        body = body.Replace("[LoanAmount]", Integration.ClientInfo.InsuranceRequest.BenefitAmount.ToString)
        body = body.Replace("[Term_Years]", getTerm())
        ' Setting isCriticalIllness writes back to the shared InsuranceRequest, so it stays True
        ' for later readers of ClientInfo.
        If PostData.SelectedProduct.Type = ProductType.CIC Or _
            PostData.SelectedProduct.Type = ProductType.Ci_Wol Then
            Integration.ClientInfo.InsuranceRequest.isCriticalIllness = True
        End If

        ' Term cover in the Gifts_Inter_Vivos category drops the critical illness part even when
        ' isCriticalIllness is True; in every other case that flag decides.
        If PostData.SelectedProduct.Type = ProductType.Term And _
            PostData.SelectedProduct.Category = ProductCategory.Gifts_Inter_Vivos Then
            RemoveCINodes(body)
        ElseIf Integration.ClientInfo.InsuranceRequest.isCriticalIllness Then
            AddCINodes(body)
        Else
            RemoveCINodes(body)
        End If

    End Sub

    Private Function getTerm() As String
        If PostData.SelectedProduct.Category = ProductCategory.Gifts_Inter_Vivos Then
            Return String.Empty
        Else
            Return Integration.ClientInfo.InsuranceRequest.Term.ToString
        End If
    End Function

    Private Sub AddCINodes(ByRef body As String)
        Dim ciPart As String = My.Resources.CiPart
        ' The CiPart resource is inserted with its amount token filled from CISumassured, whereas
        ' RemoveCINodes replaces [CiPart] with nothing.
        ciPart = ciPart.Replace("[CriticalIllnessAmount]", Integration.ClientInfo.InsuranceRequest.CISumassured.ToString)
        body = body.Replace("[CiPart]", ciPart)
    End Sub

    Private Sub RemoveCINodes(ByRef body As String)
        body = body.Replace("[CiPart]", String.Empty)
    End Sub

    Private Function ConvertClientFromXML(ByVal Client As Client, ByVal counter As Integer, ByVal Body As String) As String

        Dim sb As StringBuilder = New StringBuilder(Body)

        ' Tokens are numbered by counter, so counter 2 fills [C2title], [C2surname] and so on.
        ' Text fields are XML-escaped.
        sb.Replace("[C" & counter.ToString & "title]", System.Security.SecurityElement.Escape(Client.Title))
        sb.Replace("[C" & counter.ToString & "forenames]", System.Security.SecurityElement.Escape(Client.Forenames))
        sb.Replace("[C" & counter.ToString & "surname]", System.Security.SecurityElement.Escape(Client.Surname))
        sb.Replace("[C" & counter.ToString & "sex]", GetSex(Client.Sex))

        Dim dob As String = Client.Date_of_birth.ToString("yyyy-MM-dd")
        ' A date of birth that formats as 0001-01-01, the default Date value, is sent blank.
        If dob = "0001-01-01" Then
            dob = ""
        End If
        sb.Replace("[C" & counter.ToString & "dob]", dob)

        sb.Replace("[C" & counter.ToString & "tax]", Client.Tax_rate.ToString)
        ' IIf returns Object, hence the ToString; smokers are sent as Y and everyone else as N.
        sb.Replace("[C" & counter.ToString & "smoker]", IIf(Client.IsSmoker, "Y", "N").ToString)

        ConvertClientFromXML = sb.ToString

    End Function

    Private Function GetSex(ByVal Sex As String) As String
        Dim ReturnSex As String = String.Empty
        ' Returns the first letter upper-cased, e.g. "female" gives "F". An empty string gives an
        ' empty result, while Nothing would throw on Length.
        If Sex.Length > 0 Then
            ReturnSex = Sex(0)
        End If
        Return ReturnSex.ToUpper()
    End Function

    Private Function GetServiceIDQuote() As String
        ' Free_Navigation is checked before the product type, so it maps to Exweb_Home whatever
        ' the type is.
        If PostData.SelectedProduct.Category = ProductCategory.Free_Navigation Then
            Return "Exweb_Home"
        End If

        Select Case PostData.SelectedProduct.Type
            Case ProductType.Phi
                ' Category names lose their underscores, e.g. Family_Income_Benefit under Term
                ' gives QuotesFamilyIncomeBenefit. Phi products get the QuotesIncomeProtection-
                ' prefix instead.
                Return "QuotesIncomeProtection-" & PostData.SelectedProduct.Category.ToString.Replace("_", "")
            Case ProductType.Term, ProductType.CIC, ProductType.Ci_Wol
                Return "Quotes" & PostData.SelectedProduct.Category.ToString.Replace("_", "")
            Case Else
                ' An unrecognised type shows a message box and yields an empty service id.
                MsgBox("Unknown Exchange Service ID  [" & PostData.SelectedProduct.Category.ToString & "] [" & PostData.SelectedProduct.Type.ToString & "]")
                Return ""
        End Select
    End Function

    Public Shared Function GetServiceIDReQuote() As String
        If PostData.SelectedProduct.Category = ProductCategory.Free_Navigation Then
            Return "Exweb_Home"
        End If

        Select Case PostData.SelectedProduct.Type
            Case ProductType.Phi
                ' Mirrors GetServiceIDQuote with Requote prefixes;
                ' GetSelectedProductTypeFromServiceIDReQuote reverses this mapping.
                Return "RequoteIncomeProtection-" & PostData.SelectedProduct.Category.ToString.Replace("_", "")
            Case ProductType.Term, ProductType.Ci_Wol, ProductType.CIC
                Return "Requote" & PostData.SelectedProduct.Category.ToString.Replace("_", "")
            Case Else
                MsgBox("Unknown Exchange Service Re Quote ID  [" & PostData.SelectedProduct.Category.ToString & "] [" & PostData.SelectedProduct.Type.ToString & "]")
                Return ""
        End Select
    End Function

    Public Shared Function GetSelectedProductTypeFromServiceIDReQuote(ByVal ReQuoteServiceID As String) As SelectedProduct

        Dim result As New SelectedProduct

        ' Phi is set from the prefix, but it is overwritten below when a category matches.
        If ReQuoteServiceID.Contains("RequoteIncomeProtection-") Then
            result.Type = ProductType.Phi
        End If

        ' The longer prefix is removed first, because removing Requote first would leave
        ' IncomeProtection- in front of the category name.
        ReQuoteServiceID = ReQuoteServiceID.Replace("RequoteIncomeProtection-", "")
        ReQuoteServiceID = ReQuoteServiceID.Replace("Requote", "")
        ReQuoteServiceID = ReQuoteServiceID.Replace("_", "")

        ' The stripped id is compared with each category name minus underscores, so
        ' RequoteFamilyIncomeBenefit matches Family_Income_Benefit. The type becomes the first
        ' one, in enum order, whose categories include the match. With no match, Category keeps
        ' its default, and Type is Phi only for Phi ids.
        For Each c As ProductCategory In System.Enum.GetValues(GetType(ProductCategory))
            If c.ToString.Replace("_", "") = ReQuoteServiceID Then
                result.Category = c
                For Each t As ProductType In System.Enum.GetValues(GetType(ProductType))
                    If Category.GetProductCategories(t).Contains(c) Then
                        result.Type = t
                        Return result
                    End If
                Next
            End If
        Next

        Return result

    End Function

    Private Function GetMessageType() As String
        ' Free_Navigation messages use the home-page type and version; all others are sent as
        ' quotation requests with the quote request schema path.
        If PostData.SelectedProduct.Category = ProductCategory.Free_Navigation Then
            Return "Exweb Home"
        End If
        Return "Quotation Request"
    End Function

    Private Function GetMessageVersion() As String
        If PostData.SelectedProduct.Category = ProductCategory.Free_Navigation Then
            Return "/exchange/1/ExwebHome"
        End If
        Return "/origo/3.2/QNBProtectionQuoteRequest.xsd"
    End Function

    Private Function GetResponseLocation() As String
        If Integration.ClientInfo.TestMode Then
            Return "RESPONSE_LOCATION_ID"
        Else
            Return "RESPONSE_LOCATION_ID"
        End If
    End Function
End Class
End Namespace
