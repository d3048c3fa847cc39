''' <summary>
''' Builds a disclosure document in Microsoft Word through late-bound automation. The constructor
''' starts a hidden Word instance with a blank document. GenerateIDD appends every section in a
''' fixed order from the IDDdata it was given, saves to the stored file name and raises Finished,
''' and Dispose then closes Word without saving again. Every helper appends at the end of the
''' document, so the order of calls in GenerateIDD is the order on the page. AddHeading numbers
''' headings from a shared counter, AddOption draws a tick box beside each choice, and
''' SectionStarted is raised before each section so a caller can report progress.
''' </summary>
Public Class IDDdoc

    ''' <summary>
    ''' Raised at the end of GenerateIDD, only after the document has been saved; the instance is
    ''' passed so a handler can read Filename or call Dispose.
    ''' </summary>
    Public Event Finished(ByRef sender As IDDdoc)
    ''' <summary>
    ''' Raised with a short label just before each section is written; optional sections raise it
    ''' only when they are actually added.
    ''' </summary>
    Public Event SectionStarted(ByVal name As String)

    ''' <summary>
    ''' FSA_TEXT, FEE_TEXT and REGULATE_TEXT close the FSA notice, fees and regulation sections
    ''' respectively.
    ''' </summary>
    Private Const FSA_TEXT As String = "The FSA is the independent watchdog that regulates financial services. It requires us to give you this document. Use this information to decide if our services are right for you."
    Private Const FEE_TEXT As String = "You will receive a key facts illustration which will tell you about any fees relating to a particular mortgage."
    Private Const REGULATE_TEXT As String = "You can check this on the FSA's Register by visiting the FSA’s website www.fsa.gov.uk/register/ or by contacting the FSA on 0845 606 1234."
    ''' <summary>
    ''' FSCS_HEAD and FSCS_FOOT come before and after the per-type cover text in the FSCS section.
    ''' </summary>
    Private Const FSCS_HEAD As String = "We are covered by the FSCS. You may be entitled to compensation from the scheme if we cannot meet our obligations. This depends on the type of business and the circumstances of the claim."
    Private Const FSCS_FOOT As String = "Further information about compensation scheme arrangements is available from the FSCS."
    ''' <summary>
    ''' Default compensation wording per category, picked by SelectFSCS only when a business type
    ''' has no Compensation text of its own.
    ''' </summary>
    Private Const INVEST_COVER As String = "Most types of investment business are covered for 100 percent of the first £30,000 and 90 per cent of the next £20,000 so maximum compensation is £48,000."
    Private Const INSURE_COVER As String = "Insurance advising and arranging is covered for 100 per cent of the first £20,000 and 90 per cent of the remainder of the claim, without an upper limit."

    ''' <summary>
    ''' LIFETIME_COVER repeats the mortgage wording and adds a sentence on home reversion schemes.
    ''' </summary>
    Private Const MORTGAGE_COVER As String = "Mortgage advising and arranging is covered for 100% of the first £30,000 and 90% of the next £20,000 so the maximum compensation is £48,000."
    Private Const LIFETIME_COVER As String = "Mortgage advising and arranging is covered for 100% of the first £30,000 and 90% of the next £20,000 so the maximum compensation is £48,000. Home reversion schemes are not covered by the FSCS."


    ''' <summary>
    ''' iHeadNum starts at 1 and only AddHeading advances it, so heading numbers run on through the
    ''' document; a second GenerateIDD call on the same instance would keep counting and append
    ''' after the first output.
    ''' </summary>
    Private iHeadNum As Integer = 1, iddDat As IDDdata, sFilename As String
    ''' <summary>
    ''' Held as Object so Word members are bound at run time; no Word type library reference is
    ''' needed, but a misspelt member only fails when its line runs.
    ''' </summary>
    Private wDoc As Object
    Private wApp As Object

    ' Properties 

    Public ReadOnly Property Filename() As String
        Get
            Return sFilename
        End Get
    End Property

    ' Constructors

    Public Sub New(ByVal data As IDDdata, ByVal filename As String)
        iddDat = data
        sFilename = filename

        ' Each instance starts its own Word process, which keeps running until Dispose calls Quit,
        ' so callers must call Dispose even if GenerateIDD fails.
        wApp = CreateObject("Word.Application")
        wApp.Visible = False
        wDoc = wApp.Documents.Add

    End Sub

    ' Methods

    Public Sub GenerateIDD()

        RaiseEvent SectionStarted("document heading")
        ' With exactly one business type, the title names mortgages or lifetime mortgages; any
        ' other category, or several types, gets the general title. Item 0 is read in several
        ' places below, so at least one business type is required.
        If iddDat.BusinessTypes.Count = 1 Then
            Select Case CType(iddDat.BusinessTypes(0), BusinessType).Category
                Case BusinessCategory.Mortgage
                    BuildHeader("About our mortgages")
                Case BusinessCategory.Lifetime
                    BuildHeader("About our lifetime mortgages and home reversion schemes")
                Case Else
                    BuildHeader("About our services")
            End Select
        Else
            BuildHeader("About our services")
        End If

        RaiseEvent SectionStarted("corporate heading")
        BuildCompanyHeader(iddDat.CompanyLogo, iddDat.CompanyName, iddDat.CompanyAddress)

        RaiseEvent SectionStarted("FSA notice")
        AddHeading("The Financial Services Authority (FSA)")
        AddText(FSA_TEXT)

        RaiseEvent SectionStarted("offers section")
        ' Several types each get a shaded bar naming the type before their options. A single type
        ' gets no bar, and only the heading wording changes, chosen by the type's text rather than
        ' its category.
        If iddDat.BusinessTypes.Count > 1 Then
            AddHeading("Which products do we offer?")
            Dim bType As BusinessType
            For Each bType In iddDat.BusinessTypes
                AddSection(bType.ToString)
                BuildOfferOptions(bType)
            Next
        ElseIf CType(iddDat.BusinessTypes(0), BusinessType).ToString = "Mortgages" Then
            AddHeading("Whose mortgages do we offer?")
            BuildOfferOptions(CType(iddDat.BusinessTypes(0), BusinessType))
        Else
            AddHeading("Which products do we offer?")
            BuildOfferOptions(CType(iddDat.BusinessTypes(0), BusinessType))
        End If

        RaiseEvent SectionStarted("advice section")
        AddHeading("Which service will we provide you with?")
        BuildAdviceOptions(iddDat.BusinessTypes)

        RaiseEvent SectionStarted("fees section")
        AddHeading("What will you have to pay us for this service?")
        ' bFee becomes True if any business type carries a fee, and that decides whether the
        ' refunds section is written.
        Dim bFee As Boolean = False
        If iddDat.BusinessTypes.Count > 1 Then
            Dim bType As BusinessType
            For Each bType In iddDat.BusinessTypes
                AddSection(bType.ToString)
                ' With no fee text, the commission option is ticked; otherwise the fee text itself
                ' is shown ticked and "No fee." is left unticked.
                If bType.Fee = Nothing Then
                    AddOption("A fee.", False)
                    AddOption("No fee, we will be paid by commission from the lender.", True)
                Else
                    AddOption(bType.Fee, True)
                    AddOption("No fee.", False)
                    bFee = True
                End If
            Next
        Else
            If CType(iddDat.BusinessTypes(0), BusinessType).Fee = Nothing Then
                AddOption("A fee.", False)
                AddOption("No fee, we will be paid by commission from the lender.", True)
            Else
                AddOption(CType(iddDat.BusinessTypes(0), BusinessType).Fee, True)
                AddOption("No fee.", False)
                bFee = True
            End If
        End If
        AddText(FEE_TEXT)

        If bFee = True Then
            RaiseEvent SectionStarted("refunds section")
            AddHeading("Refund of fees")

            ' Once any type has a fee, every type is listed here, including types without one, and
            ' each uses its own Referrer wording and RefundFee text.
            If iddDat.BusinessTypes.Count > 1 Then
                Dim bType As BusinessType
                For Each bType In iddDat.BusinessTypes
                    AddSection(bType.ToString)
                    AddText("If we charge you a fee, and your " & bType.Referrer & " does not go ahead, you will receive:")
                    BuildRefundOptions(bType.RefundFee)
                Next
            Else
                AddText("If we charge you a fee, and your " & iddDat.BusinessTypes(0).Referrer & " does not go ahead, you will receive:")
                BuildRefundOptions(CType(iddDat.BusinessTypes(0), BusinessType).RefundFee)
            End If

        End If

        RaiseEvent SectionStarted("regulations section")
        BuildRegulateSection(iddDat)

        ' Ownership is optional, and its heading number is skipped when it is absent. With a fee
        ' and an ownership text, headings run FSA 1, offers 2, service 3, fees 4, refunds 5,
        ' regulation 6, ownership 7, complaints 8 and FSCS 9; with neither, FSCS is 7.
        If iddDat.Ownership <> Nothing Then
            RaiseEvent SectionStarted("ownership section")
            AddHeading("Ownership")
            AddText(iddDat.Ownership)
        End If


        RaiseEvent SectionStarted("complaints section")
        BuildComplaintSection(iddDat.ComplaintAddress, iddDat.ComplaintPhone)

        RaiseEvent SectionStarted("FSCS section")
        AddHeading("Are we covered by the Financial Services Compensation Scheme (FSCS)?")
        AddText(FSCS_HEAD)
        If iddDat.BusinessTypes.Count > 1 Then

            For Each bType As BusinessType In iddDat.BusinessTypes
                AddSection(bType.ToString)
                SelectFSCS(bType)


            Next
        Else
            SelectFSCS(CType(iddDat.BusinessTypes(0), BusinessType))
        End If

        AddText(FSCS_FOOT)
        ' The lifetime warning is added at most once, after the FSCS footer, as soon as any type
        ' is in the lifetime category.
        For Each bType As BusinessType In iddDat.BusinessTypes
            If bType.Category = BusinessCategory.Lifetime Then
                RaiseEvent SectionStarted("lifetime mortgage warning")
                AddWarning()
                Exit For
            End If
        Next

        ' Save changes to document.
        wDoc.SaveAs(sFilename)

        ' Raised only after SaveAs returns; if saving throws, Finished is not raised and Word
        ' keeps running until Dispose.
        RaiseEvent Finished(Me)

    End Sub

    ''' <summary>
    ''' Quits Word without saving changes. Any error from Quit is written to the trace output and
    ''' not rethrown, and both references are cleared either way so the COM objects can be released.
    ''' </summary>
    Public Sub Dispose()
        Try
            wApp.Quit(False)
        Catch ex As Exception
            Trace.WriteLine(ex.Message)
        Finally
            wDoc = Nothing
            wApp = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' A Compensation text on the type overrides the default wording; otherwise the category picks
    ''' one of the four cover constants, and any other category adds no cover text.
    ''' </summary>
    Private Sub SelectFSCS(ByVal bType As BusinessType)
        If bType.Compensation <> Nothing Then
            AddText(bType.Compensation)
        Else

            Select Case bType.Category
                Case BusinessCategory.Insurance
                    AddText(INSURE_COVER)
                Case BusinessCategory.Investment
                    AddText(INVEST_COVER)
                Case BusinessCategory.Lifetime
                    AddText(LIFETIME_COVER)
                Case BusinessCategory.Mortgage
                    AddText(MORTGAGE_COVER)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the page title as a borderless one-row table: a picture in the left cell, the caption
    ''' in bold 16-point type on the right, and the table stretched to the page width between the
    ''' margins.
    ''' </summary>
    Private Sub BuildHeader(ByVal caption As String)

        Dim oPara, oRng, oTable As Object
        Dim iRow As Integer
        oPara = wDoc.Content.Paragraphs.Add
        oRng = oPara.Range
        oTable = wDoc.Content.Tables.Add(oRng, 1, 2)
        With wDoc.PageSetup
            oTable.PreferredWidth = .PageWidth - .LeftMargin - .RightMargin
        End With

        With oTable
            ' The picture is loaded from keyfacts.gif in the application's startup folder, so that
            ' file must be present beside the program; it is both linked and saved with the
            ' document.
            .Cell(1, 1).Range.InlineShapes.AddPicture(Application.StartupPath & "\keyfacts.gif", True, True)
            .Columns(1).AutoFit()
            .Cell(1, 2).Range.Text = caption
            .Cell(1, 2).Range.Bold = True
            .Cell(1, 2).Range.Font.Size = 16
            .TopPadding = 10
            .BottomPadding = 10
            ' Word border indexes -1 to -6 are top, left, bottom, right, inner horizontal and
            ' inner vertical, so this loop hides every border of the table.
            For iRow = -6 To -1
                .Borders.Item(iRow).Visible = False
            Next
        End With

        oPara.Range.InsertParagraphAfter()
        oPara.Range.InsertParagraphAfter()

    End Sub

    ''' <summary>
    ''' Uses the same borderless two-cell layout as BuildHeader, with the logo on the left and the
    ''' name over the address in bold on the right. Because logo is a String, an empty value counts
    ''' as Nothing and no picture is added.
    ''' </summary>
    Private Sub BuildCompanyHeader(ByVal logo As String, ByVal name As String, ByVal address As String)

        Dim oPara, oRng, oTable As Object
        Dim iRow As Integer
        oPara = wDoc.Content.Paragraphs.Add
        oRng = oPara.Range
        oTable = wDoc.Content.Tables.Add(oRng, 1, 2)
        With oTable
            If logo <> Nothing Then
                .Cell(1, 1).Range.InlineShapes.AddPicture(logo, True, True)
            End If

            .Columns(1).AutoFit()
            .Cell(1, 2).Range.Text = name & vbCrLf & address
            .Cell(1, 2).Range.Bold = True
            For iRow = -6 To -1
                .Borders.Item(iRow).Visible = False
            Next
        End With

        With wDoc.PageSetup
            oTable.PreferredWidth = .PageWidth - .LeftMargin - .RightMargin
        End With

        oPara.Range.InsertParagraphAfter()
        oPara.Range.InsertParagraphAfter()

    End Sub

    ''' <summary>
    ''' Writes three tick-box choices for how widely the type's products are sourced, ticked from
    ''' the WholeMarket, LimitedNumber and SingleProvider flags. The wording depends on the
    ''' category: insurance adds optional product lists, while mortgages and other types use fixed
    ''' lines.
    ''' </summary>
    Private Sub BuildOfferOptions(ByVal bType As BusinessType)

        Dim insText, ifText, spText As String

        With bType
            ' When no provider name is set, the generic phrase is used in the sentences below.
            If .SingleProviderName = Nothing Then .SingleProviderName = "a single provider"
            If .Category = BusinessCategory.Insurance Then
                ' Each list text, when set, replaces the closing full stop with " for <list>
                ' insurance."; for example, a WholeMarketTypes of "home and motor" gives "...range
                ' of insurers for home and motor insurance."
                If .WholeMarketTypes <> Nothing Then
                    insText = " for " & .WholeMarketTypes & " insurance."
                Else
                    insText = "."
                End If
                If .LimitedNumberTypes <> Nothing Then
                    ifText = " for " & .LimitedNumberTypes & " insurance."
                Else
                    ifText = "."
                End If
                If .SingleProviderTypes <> Nothing Then
                    spText = " for " & .SingleProviderTypes & " insurance."
                Else
                    spText = "."
                End If


                AddOption("We offer products from a range of insurers" & insText, .WholeMarket)
                AddOption("We only offer products from a limited number of insurers" & ifText & vbCrLf & _
                    "Ask us for a list of insurers we offer insurance from.", .LimitedNumber)
                AddOption("We only offer products from " & .SingleProviderName & spText, .SingleProvider)
            ElseIf .Category = BusinessCategory.Mortgage Then
                AddOption("We offer mortgages from the whole market.", .WholeMarket)
                AddOption("We can only offer mortgages from a limited number of lenders." & vbCrLf & _
                    "Ask us for a list of the lenders we offer mortgages from.", .LimitedNumber)
                AddOption("We can only offer a limited range of mortgages from " & .SingleProviderName & ".", .SingleProvider)
            Else
                AddOption("We select products from the whole market.", .WholeMarket)
                AddOption("We only select products from a limited number of companies." & vbCrLf & _
                    "Ask us for a list of companies we select from.", .LimitedNumber)
                AddOption("We only select products from " & .SingleProviderName & ".", .SingleProvider)
            End If

        End With

    End Sub

    ''' <summary>
    ''' With several types, draws a grid: row 1 names each type on grey shading, rows 2 and 3 hold a
    ''' tick box per type for the advised and non-advised service, and an extra last column holds
    ''' the two service descriptions. With one type, it writes two plain tick-box options instead.
    ''' </summary>
    Private Sub BuildAdviceOptions(ByRef arrTypes As ArrayList)
        'arrTypes holds BusinessType items

        If arrTypes.Count > 1 Then
            Dim oPara, oRng, oTable As Object

            oPara = wDoc.Content.Paragraphs.Add
            oRng = oPara.Range
            ' There is one column per type plus one more; for example, two types give a 3-by-3
            ' table, and after the loop i is 3, which is the description column.
            oTable = wDoc.Content.Tables.Add(oRng, 3, arrTypes.Count + 1)

            With wDoc.PageSetup
                oTable.PreferredWidth = .PageWidth - .LeftMargin - .RightMargin
            End With

            oTable.Rows(1).Shading.BackgroundPatternColor = &HCCCCCC

            Dim i As Integer = 1
            For Each bType As BusinessType In arrTypes
                With oTable
                    .Cell(1, i).Range.Text = bType.ToString
                    .Cell(1, i).Range.Paragraphs(1).Alignment = 1

                    ' AdviceGiven ticks row 2 (advice) and leaves row 3 as an empty box; otherwise
                    ' it is the reverse.
                    If bType.AdviceGiven Then
                        .Cell(2, i).Range.Paragraphs(1).Alignment = 1
                        ' Symbols are inserted by selecting the cell and collapsing the selection
                        ' to its start, so this step uses the document's active window; 254 is the
                        ' ticked glyph and 168 the empty box, as in AddOption.
                        .Cell(2, i).Select()
                        wDoc.ActiveWindow.Selection.Collapse()
                        wDoc.ActiveWindow.Selection.InsertSymbol(254, "Wingdings")

                        .Cell(3, i).Range.Paragraphs(1).Alignment = 1
                        .Cell(3, i).Select()
                        wDoc.ActiveWindow.Selection.Collapse()
                        wDoc.ActiveWindow.Selection.InsertSymbol(168, "Wingdings")

                    Else
                        .Cell(2, i).Range.Paragraphs(1).Alignment = 1
                        .Cell(2, i).Select()
                        wDoc.ActiveWindow.Selection.Collapse()
                        wDoc.ActiveWindow.Selection.InsertSymbol(168, "Wingdings")

                        .Cell(3, i).Range.Paragraphs(1).Alignment = 1
                        .Cell(3, i).Select()
                        wDoc.ActiveWindow.Selection.Collapse()
                        wDoc.ActiveWindow.Selection.InsertSymbol(254, "Wingdings")

                    End If

                    .Cell(2, i).BottomPadding = 10
                    .Cell(2, i).TopPadding = 5

                    .Columns(i).AutoFit()
                End With

                i += 1

            Next


            ' At this point i is one past the last type column.
            oTable.Cell(2, i).Range.Text = "We will advise and make a recommendation for you after we have assessed your needs."
            oTable.Cell(3, i).Range.Text = "You will not receive advice or a recommendation from us. We may ask some questions to narrow down the selection of products that we will provide details on. You will then need to make your own choice about how to proceed."

            oTable.Columns(i).AutoFit()

            oPara.Range.InsertParagraphAfter()
            oPara.Range.InsertParagraphAfter()

        Else
            If arrTypes(0).AdviceGiven Then
                AddOption("We will advise and make a recommendation for you after we have assessed your needs.", True)
                AddOption("You will not receive advice or a recommendation from us. We may ask some questions to narrow down the selection of products that we will provide details on. You will then need to make your own choice about how to proceed.", False)
            Else
                AddOption("We will advise and make a recommendation for you after we have assessed your needs.", False)
                AddOption("You will not receive advice or a recommendation from us. We may ask some questions to narrow down the selection of products that we will provide details on. You will then need to make your own choice about how to proceed.", True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Chooses the ticked refund option from the text's prefix, and the custom text replaces the
    ''' matching standard line. A text that starts with none of the three prefixes writes nothing,
    ''' and the match is case-sensitive. refund must not be Nothing, because StartsWith is called on
    ''' it.
    ''' </summary>
    Private Sub BuildRefundOptions(ByVal refund As String)

        If refund.StartsWith("No refund") Then
            AddOption("A full refund.", False)
            AddOption(refund, True)
        ElseIf refund.StartsWith("A full refund") Then
            AddOption(refund, True)
            AddOption("No refund.", False)
        ElseIf refund.StartsWith("A refund of") Then
            AddOption("A full refund.", False)
            AddOption(refund, True)
            AddOption("No refund.", False)
        End If

    End Sub

    ''' <summary>
    ''' Writes the complaints heading and a two-row table that pairs "In writing" with the address
    ''' and "By phone" with the number, then the ombudsman line.
    ''' </summary>
    Private Sub BuildComplaintSection(ByVal address As String, ByVal phone As String)

        AddHeading("What to do if you have a complaint")
        AddText("If you wish to register a complaint, please contact us:")
        Dim oPara, oRng, oTable As Object
        oPara = wDoc.Content.Paragraphs.Add
        oPara.Indent()
        oRng = oPara.Range
        oTable = wDoc.Content.Tables.Add(oRng, 2, 2)
        With oTable
            .Cell(1, 1).Range.Text = "...In writing"
            .Cell(1, 1).Range.Bold = True
            .Cell(1, 2).Range.Text = "Write to:" & vbCrLf & address
            .Cell(1, 2).BottomPadding = 10
            .Cell(1, 2).LeftPadding = 5
            .Cell(2, 1).Range.Text = "...By phone"
            .Cell(2, 1).Range.Bold = True
            .Cell(2, 2).Range.Text = phone
            .Cell(2, 2).BottomPadding = 10
            .Cell(2, 2).LeftPadding = 5
            .Columns(1).AutoFit()
        End With

        AddText("If you cannot settle your complaint with us, you may be entitled to refer it to the Financial Ombudsman Service.")

    End Sub

    ''' <summary>
    ''' Has two wordings. With a FirmName, the company is described as an appointed representative
    ''' of that firm, with the firm's address and possessive names. Without one, the company is
    ''' itself the regulated firm, and its address is taken from ComplaintAddress. Line breaks in
    ''' addresses become ", " so each address fits in one sentence.
    ''' </summary>
    Private Sub BuildRegulateSection(ByRef data As IDDdata)

        AddHeading("Who regulates us?")

        Dim firmpos, companypos As String

        If data.FirmName <> Nothing Then
            ' Possessives add only an apostrophe after a trailing lowercase s, so "Partners" gives
            ' Partners' and "Group" gives Group's. CompanyName is also read here, so it must be
            ' set whenever FirmName is.
            If data.FirmName.EndsWith("s") Then
                firmpos = data.FirmName + "'"
            Else
                firmpos = data.FirmName + "'s"
            End If

            If data.CompanyName.EndsWith("s") Then
                companypos = data.CompanyName + "'"
            Else
                companypos = data.CompanyName + "'s"
            End If

            AddText(data.CompanyName & " is an appointed representative of " & data.FirmName & " " & _
                data.FirmAddress.Replace(vbCrLf, ", ") & _
                " which is authorised and regulated by the Financial Services Authority. " & _
                firmpos & " FSA Register number is " & data.FSAnumber)

            AddText(companypos & " permitted business is " & data.PermittedCaption)

        Else
            AddText(data.CompanyName & " " & _
                data.ComplaintAddress.Replace(vbCrLf, ", ") & _
                " is authorised and regulated by the Financial Services Authority. Our FSA Register number is " & data.FSAnumber)
            AddText("Our permitted business is " & data.PermittedCaption)
        End If

        AddText(REGULATE_TEXT)

    End Sub

    ''' <summary>
    ''' Appends a numbered bold heading such as "3. Which service..." with a rule above and below
    ''' it. The heading's range is recorded before the two blank paragraphs are added, so the
    ''' borders apply only to the heading and not to the space after it.
    ''' </summary>
    Private Sub AddHeading(ByVal text As String)

        Dim oPara, oRng As Object
        Dim idStart, idEnd As Integer
        oPara = wDoc.Content.Paragraphs.Add
        With oPara.Range
            .Text = iHeadNum.ToString & ". " & text
            .Bold = True
        End With
        idStart = oPara.Range.Start
        idEnd = oPara.Range.End
        wDoc.Content.InsertParagraphAfter()
        wDoc.Content.InsertParagraphAfter()
        oRng = wDoc.Range(idStart, idEnd)
        With oRng.Borders(-1) 'wdBorderTop
            .LineStyle = 1
            .LineWidth = 2
            .Visible = True
        End With
        With oRng.Borders(-3) 'wdBorderBottom
            .LineStyle = 1
            .LineWidth = 2
            .Visible = True
        End With
        iHeadNum += 1

    End Sub

    ''' <summary>
    ''' Appends a type name as a grey-shaded frame as wide as the text area; it serves as a
    ''' sub-heading when several business types are listed.
    ''' </summary>
    Private Sub AddSection(ByVal text As String)

        Dim oPara, oRng, oFrame As Object
        Dim idStart, idEnd As Integer
        oPara = wDoc.Content.Paragraphs.Add
        oPara.Range.Text = " " & text
        idStart = oPara.Range.Start
        idEnd = oPara.Range.End
        wDoc.Content.InsertParagraphAfter()
        wDoc.Content.InsertParagraphAfter()
        oRng = wDoc.Range(idStart, idEnd)
        oFrame = wDoc.Frames.Add(oRng)
        With wDoc.PageSetup
            oFrame.Width = .PageWidth - .LeftMargin - .RightMargin
        End With
        oFrame.Shading.BackgroundPatternColor = &HCCCCCC

    End Sub

    ''' <summary>
    ''' Appends the lifetime mortgage notice as bold, centred text in a grey, page-wide frame, and
    ''' underlines only the paragraph that begins "Please remember".
    ''' </summary>
    Private Sub AddWarning()

        Dim oPara, oRng, oFrame, oPar As Object
        Dim idStart, idEnd As Integer
        oPara = wDoc.Content.Paragraphs.Add
        idStart = oPara.Range.Start
        oPara.Range.Text = "Message from the Financial Services Authority" & vbCrLf & vbCrLf & _
            "Think carefully about this information before deciding whether you want to go ahead." & vbCrLf & vbCrLf & _
            "If you are at all unsure about which lifetime mortgage or home reversion scheme is right for you, you should ask your adviser to make a recommendation." & vbCrLf & vbCrLf & _
            "Please remember that home reversion schemes are not regulated by the FSA." & vbCrLf
        idEnd = oPara.Range.End
        wDoc.Content.InsertParagraphAfter()
        wDoc.Content.InsertParagraphAfter()
        oRng = wDoc.Range(idStart, idEnd)
        With oRng
            .Bold = True
            For Each oPar In .Paragraphs
                oPar.Alignment = 1
                If oPar.Range.Text.StartsWith("Please remember") Then
                    oPar.Range.Underline = 1
                End If
            Next
        End With
        oFrame = wDoc.Frames.Add(oRng)
        With wDoc.PageSetup
            oFrame.Width = .PageWidth - .LeftMargin - .RightMargin
        End With
        oFrame.Shading.BackgroundPatternColor = &HCCCCCC

    End Sub

    ''' <summary>
    ''' Appends a plain paragraph followed by two empty paragraphs as spacing; Bold is cleared so
    ''' the text does not take on bold formatting from a heading or label just before it.
    ''' </summary>
    Private Sub AddText(ByVal text As String)

        Dim oPara As Object
        oPara = wDoc.Content.Paragraphs.Add
        With oPara.Range
            .Text = text
            .Bold = False
        End With
        wDoc.Content.InsertParagraphAfter()
        wDoc.Content.InsertParagraphAfter()

    End Sub

    ''' <summary>
    ''' Appends text with a 15-point tick box to its left: a text box anchored to the paragraph at a
    ''' negative left offset is converted to a frame, and the frame is given the checked (254) or
    ''' empty (168) Wingdings symbol.
    ''' </summary>
    Private Sub AddOption(ByVal text As String, ByVal [checked] As Boolean)

        Dim oPara, oRng, oShape, oFrame As Object
        Dim idStart As Integer
        oPara = wDoc.Content.Paragraphs.Add
        idStart = oPara.Range.Start
        oPara.Range.Text = text
        oRng = wDoc.Range(idStart, oPara.Range.End)
        oShape = wDoc.Shapes.AddTextbox(1, -30, 0, 15, 15, oRng)
        oFrame = oShape.ConvertToFrame
        ' Indexes -4 to -1 are the frame's right, bottom, left and top borders, so the tick box
        ' shows no outline.
        For i As Integer = -4 To -1
            oFrame.Borders(i).Visible = False
        Next
        If [checked] Then
            oFrame.Range.InsertSymbol(254, "Wingdings")
        Else
            oFrame.Range.InsertSymbol(168, "Wingdings")
        End If
        wDoc.Content.InsertParagraphAfter()
        wDoc.Content.InsertParagraphAfter()

    End Sub

End Class
