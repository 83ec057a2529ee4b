''' <summary>
''' Holds one feed entry: the matched element's XPath and text, plus lists of the sub-elements and
''' attributes read from it. The attribute-to-match pair is declared without a type, so it holds
''' Object. Equals is not overridden, so two rssItem instances compare equal only when they are the
''' same object.
''' </summary>
Class rssItem
    Private _elementToMatchId As String
    Public Property elementToMatchId() As String
        Get
            Return _elementToMatchId
        End Get
        Set(ByVal value As String)
            _elementToMatchId = value
        End Set
    End Property

    Private _elementToMatchValue As String
    Public Property elementToMatchValue() As String
        Get
            Return _elementToMatchValue
        End Get
        Set(ByVal value As String)
            _elementToMatchValue = value
        End Set
    End Property

    ''' <summary>
    ''' Both lists start empty, so readers can Add to them directly without creating them first.
    ''' </summary>
    Private _subElements As New List(Of elementsAndCommands)
    Public Property subElements() As List(Of elementsAndCommands)
        Get
            Return _subElements
        End Get
        Set(ByVal value As List(Of elementsAndCommands))
            _subElements = value
        End Set
    End Property

    Private _attributeToMatchId
    Public Property attributeToMatchId()
        Get
            Return _attributeToMatchId
        End Get
        Set(ByVal value)
            _attributeToMatchId = value
        End Set
    End Property

    Private _atrributeToMatchValue
    Public Property atrributeToMatchValue()
        Get
            Return _atrributeToMatchValue
        End Get
        Set(ByVal value)
            _atrributeToMatchValue = value
        End Set
    End Property

    Private _subAttributes As New List(Of attributesAndCommands)
    Public Property subAttributes() As List(Of attributesAndCommands)
        Get
            Return _subAttributes
        End Get
        Set(ByVal value As List(Of attributesAndCommands))
            _subAttributes = value
        End Set
    End Property
End Class
