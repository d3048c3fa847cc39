Option Compare Text

Imports System.Text.RegularExpressions

''' <summary>
''' One value to capture from a page. It is picked by URL prefix, page title and source, and located
''' by line, position, length and regex settings.
''' </summary>
<Serializable()> _
Public Class claPageVar

    Public Event VarChanged()

    Private sName As String
    Private sPageTitle As String
    Private sURLStartsWith As String
    Private eSource As PageSource
    Private eLocate As LocateBy
    Private iLineNo As Integer
    Private iCharPosition As Integer
    Private iLength As Integer
    Private rexMarkerRegEx As Regex
    Private rexValueRegEx As Regex
    Private sValue As String
    Private iCurrentRelLine As Integer
    Private bMatchedMarker As Boolean
    Private bCopyToNotes As Boolean

    Public Sub New()
        sName = String.Empty
        sPageTitle = String.Empty
        sURLStartsWith = String.Empty
        sValue = String.Empty

        rexMarkerRegEx = Nothing
        rexValueRegEx = Nothing

        iLineNo = -1
        iCharPosition = -1
        iLength = -1

        iCurrentRelLine = 0
        bMatchedMarker = False

        bCopyToNotes = False

        ' Every field is unset at this point, so the computed Locate is 0.
        RaiseEvent VarChanged()
    End Sub

#Region " Properties "

    ''' <summary>
    ''' Rebuilds Locate from whichever fields are set, with -1 or empty meaning unset. Each setter
    ''' calls this, so the order in which fields are set does not matter. Example: LineNo 3 and
    ''' Position 10 with no marker gives ABSLINE Or CHARPOS = 3. Adding marker "Total" and Length 5
    ''' gives RELATIVELINE + FIXEDLENGTH + REGEXMARKER = 28.
    ''' </summary>
    Public Sub HandleVarChanged() Handles Me.VarChanged
        eLocate = 0

        If LineNo > -1 Then
            ' A marker with a pattern makes the line count as RELATIVELINE.
            If rexMarkerRegEx Is Nothing Then
                eLocate = eLocate Or LocateBy.ABSLINE
            Else
                eLocate = eLocate Or LocateBy.RELATIVELINE
            End If
        End If

        If Position > -1 Then eLocate = eLocate Or LocateBy.CHARPOS
        If Length > -1 Then eLocate = eLocate Or LocateBy.FIXEDLENGTH
        If Me.MarkerRegEx <> String.Empty Then eLocate = eLocate Or LocateBy.REGEXMARKER
        If Me.ValueRegEx <> String.Empty Then eLocate = eLocate Or LocateBy.REGEXVALUE

    End Sub

    Public Property Name() As String
        Get
            Return sName
        End Get
        Set(ByVal value As String)
            sName = value
        End Set
    End Property

    Public Property PageTitle() As String
        Get
            Return sPageTitle
        End Get
        Set(ByVal value As String)
            sPageTitle = value
        End Set
    End Property

    Public Property URLStartsWith() As String
        Get
            Return sURLStartsWith
        End Get
        Set(ByVal value As String)
            sURLStartsWith = value
        End Set
    End Property

    Public Property LineNo() As Integer
        Get
            Return iLineNo
        End Get
        Set(ByVal value As Integer)
            iLineNo = value

            RaiseEvent VarChanged()
        End Set
    End Property

    Public Property Position() As Integer
        Get
            Return iCharPosition
        End Get
        Set(ByVal value As Integer)
            iCharPosition = value

            RaiseEvent VarChanged()
        End Set
    End Property

    Public Property Length() As Integer
        Get
            Return iLength
        End Get
        Set(ByVal value As Integer)
            iLength = value

            RaiseEvent VarChanged()
        End Set
    End Property

    ' range of characters, by regex, that contains the variable
    Public Property ValueRegEx() As String
        Get
            If rexValueRegEx Is Nothing Then
                Return String.Empty
            Else
                Return rexValueRegEx.ToString()
            End If
        End Get
        Set(ByVal value As String)
            ' New Regex throws on an invalid pattern or Nothing. An empty pattern reads back as
            ' "", so REGEXVALUE is left out.
            rexValueRegEx = New Regex(value)

            RaiseEvent VarChanged()
        End Set
    End Property

    ' only applicable for REXEXP locate - regex that matches line containing our variable
    Public Property MarkerRegEx() As String
        Get
            If rexMarkerRegEx Is Nothing Then
                Return String.Empty
            Else
                Return rexMarkerRegEx.ToString()
            End If
        End Get

        Set(ByVal value As String)
            ' Throws on an invalid pattern, like ValueRegEx. An empty pattern or Nothing clears the marker.
            If String.IsNullOrEmpty(value) Then
                rexMarkerRegEx = Nothing
            Else
                rexMarkerRegEx = New Regex(value)
            End If

            RaiseEvent VarChanged()
        End Set
    End Property

    ' used for when page is being processed - determines 
    ' which dom is being parsed
    Public Property Source() As PageSource
        Get
            Return eSource
        End Get
        Set(ByVal value As PageSource)
            eSource = value
        End Set
    End Property

    ' this option asks user whether to copy value to notes field when
    ' capturing web info
    Public Property CopyToNotes() As Boolean
        Get
            Return bCopyToNotes
        End Get
        Set(ByVal value As Boolean)
            bCopyToNotes = value
        End Set
    End Property

    ' how to locate the variable
    ' options determine which values are necessary
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Locate() As LocateBy
        Get
            Return eLocate
        End Get
        Set(ByVal value As LocateBy)
            ' Raising VarChanged recomputes eLocate from the fields, so the flags assigned here do
            ' not persist.
            eLocate = value

            RaiseEvent VarChanged()
        End Set
    End Property

    ' the value retrieved from the web page
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property Value() As String
        Get
            Return sValue
        End Get
        Set(ByVal value As String)
            sValue = value

            ' Each captured value also recomputes Locate.
            RaiseEvent VarChanged()
        End Set
    End Property

    ' if line needs to be matched relatively
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property CurrentRelLine() As Integer
        Get
            Return iCurrentRelLine
        End Get
        Set(ByVal value As Integer)
            iCurrentRelLine = value
        End Set
    End Property

    ' true when we have found the marker of a relatively located line
    <System.Xml.Serialization.XmlIgnore()> _
    Public Property MatchedMarker() As Boolean
        Get
            Return bMatchedMarker
        End Get
        Set(ByVal value As Boolean)
            bMatchedMarker = value
        End Set
    End Property

    ' indicates whether value from html doc has been retrieved
    <System.Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property hasValue() As Boolean
        Get
            ' False for both Nothing and "".
            Return ((Value IsNot Nothing) AndAlso (Me.Value <> String.Empty))

        End Get
    End Property

#End Region

    ''' <summary>
    ''' Powers of two, so the flags can be combined with Or.
    ''' </summary>
    <Flags()> _
    Public Enum LocateBy As Integer
        ' last valued entered into the options determines how variable is located on page
        ' from this we can see that ABSLINE, CHARPOS and LENGTH are mutually exclusive
        ' but REGEX should be used in conjunction with these 
        ABSLINE = 1 '           LineField Length Regex                  LineNo  Position Length Start End
        CHARPOS = 2 '           LineField Length Regex                          Position
        FIXEDLENGTH = 4 '       LineField Length Regex                                   Length
        RELATIVELINE = 8 '      LineField Length Regex                  LineNo  Position Length Start End
        REGEXMARKER = 16 '      LineField Length Regex                              
        REGEXVALUE = 32 '       LineField Length Regex                          Position Length      End
    End Enum

    Public Enum PageSource
        HTML = 1
        TEXT = 2
    End Enum

    ' return true if current var matches our passed values
    Public Function RexExIsMatch(ByVal sInputLine As String) As Boolean
        ' Without a marker regex no line ever matches.
        If rexMarkerRegEx IsNot Nothing Then
            Return rexMarkerRegEx.IsMatch(sInputLine)
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns False when there is no value regex or it has no VALUE group. If the line does not
    ''' match, the group is empty, so Value becomes "" and True is still returned.
    ''' </summary>
    Public Function RegExSetValue(ByVal sInputLine As String) As Boolean
        Dim s As String = String.Empty

        If (Not rexValueRegEx Is Nothing) Then
            If Array.Exists(rexValueRegEx.GetGroupNames, AddressOf RegExHasValueGroup) Then
                s = rexValueRegEx.Match(sInputLine).Groups(Array.Find(rexValueRegEx.GetGroupNames, AddressOf RegExHasValueGroup)).ToString
            Else
                Return False
            End If
        Else
            Return False
        End If

        Value = s
        Return True
    End Function

    ' the current value is specifically set from a match on the regex
    Public Function RegExSetValueFromMarker(ByVal sInputLine As String) As Boolean
        Dim s As String = String.Empty

        If Not rexMarkerRegEx Is Nothing Then
            If Array.Exists(rexMarkerRegEx.GetGroupNames, AddressOf RegExHasValueGroup) Then
                s = rexMarkerRegEx.Match(sInputLine).Groups(Array.Find(rexMarkerRegEx.GetGroupNames, AddressOf RegExHasValueGroup)).ToString
            Else
                Return False
            End If
        Else
            Return False
        End If

        Value = s
        Return True
    End Function

    Private Function RegExHasValueGroup(ByVal sGroupName As String) As Boolean
        ' The group-name check ignores case.
        Return sGroupName.ToUpper = "VALUE"
    End Function
End Class

''' <summary>
''' Holds the search criteria so Match can serve as a List.Find predicate, which passes only the
''' item.
''' </summary>
Friend Class VarMatchPredicate
    Public sURL As String
    Public sDocTitle As String
    Public enmSource As claPageVar.PageSource

    Public Sub New(Optional ByVal URL As String = "", Optional ByVal DocTitle As String = "", Optional ByVal PageSource As claPageVar.PageSource = claPageVar.PageSource.HTML)
        sURL = URL
        sDocTitle = DocTitle
        enmSource = PageSource
    End Sub

    Public Function Match(ByVal pv As claPageVar) As Boolean
        ' Only vars still without a value match, so vars already filled are skipped. An empty
        ' URLStartsWith matches every URL. Titles compare case-insensitively under Option Compare
        ' Text. And does not short-circuit, so all parts are evaluated.
        Return (sURL.StartsWith(pv.URLStartsWith) And sDocTitle = pv.PageTitle And enmSource = pv.Source) And Not (pv.Value IsNot Nothing AndAlso pv.Value <> String.Empty)

    End Function

End Class
