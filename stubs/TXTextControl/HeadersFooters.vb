' Stand-in for TX Text Control .NET: headers and footers. Each one holds its own text part; while it
' is active it is shown above (header) or below (footer) the main text and takes the input.
Namespace TXTextControl

    Public Class HeaderFooter
        Friend ReadOnly Part As TextPart
        Friend ReadOnly Owner As TextControl
        Private ReadOnly _Type As HeaderFooterType
        Private ReadOnly _TextFields As TextFieldCollection
        Private ReadOnly _PageNumberFields As PageNumberFieldCollection

        ' Distance from the page edge in twips (1/1440 inch).
        Public Property Distance As Integer = 720

        Friend Sub New(ByVal owner As TextControl, ByVal type As HeaderFooterType)
            Me.Owner = owner
            _Type = type
            Part = New TextPart(owner, Me)
            Part.Box.BorderStyle = BorderStyle.FixedSingle
            _TextFields = New TextFieldCollection(Part)
            _PageNumberFields = New PageNumberFieldCollection(Part)
        End Sub

        Public ReadOnly Property Type() As HeaderFooterType
            Get
                Return _Type
            End Get
        End Property

        Friend ReadOnly Property IsFooter() As Boolean
            Get
                Return _Type = HeaderFooterType.Footer OrElse _Type = HeaderFooterType.FirstPageFooter
            End Get
        End Property

        Public ReadOnly Property Selection() As Selection
            Get
                Return New Selection(Part)
            End Get
        End Property

        Public ReadOnly Property TextFields() As TextFieldCollection
            Get
                Return _TextFields
            End Get
        End Property

        Public ReadOnly Property PageNumberFields() As PageNumberFieldCollection
            Get
                Return _PageNumberFields
            End Get
        End Property

        Public Sub Activate()
            Owner.ActivateHeaderFooter(Me)
        End Sub

        Public Sub Deactivate()
            Owner.DeactivateHeaderFooter(Me)
        End Sub

        ' The text as printed on a page: page number fields show that page's number.
        Friend Function TextForPage(ByVal page As Integer) As String
            Dim text As String = Part.Text
            Dim fields As List(Of PageNumberField) = Part.Items(Of PageNumberField)()
            For i As Integer = fields.Count - 1 To 0 Step -1
                Dim r As TrackedRange = fields(i).Range
                If r.Start + r.Length <= text.Length Then
                    text = text.Substring(0, r.Start) & fields(i).Format(page) & text.Substring(r.Start + r.Length)
                End If
            Next
            Return text
        End Function
    End Class

    Public Class HeaderFooterCollection
        Implements IEnumerable

        Private ReadOnly _Owner As TextControl
        Private ReadOnly _Items As New List(Of HeaderFooter)

        Public Property Styles As HeaderFooterStyles = HeaderFooterStyles.None

        Friend Sub New(ByVal owner As TextControl)
            _Owner = owner
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return _Items.Count
            End Get
        End Property

        Public Function Add(ByVal type As HeaderFooterType) As Boolean
            If GetItem(type) IsNot Nothing Then Return False
            Select Case type
                Case HeaderFooterType.Header, HeaderFooterType.Footer, HeaderFooterType.FirstPageHeader, HeaderFooterType.FirstPageFooter
                    _Items.Add(New HeaderFooter(_Owner, type))
                    If type = HeaderFooterType.FirstPageHeader OrElse type = HeaderFooterType.FirstPageFooter Then
                        Styles = Styles Or HeaderFooterStyles.DifferentFirstPage
                    End If
                    _Owner.PartChanged(Nothing)
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        Friend Sub AddLoaded(ByVal headerFooter As HeaderFooter)
            _Items.Add(headerFooter)
        End Sub

        Public Sub Remove(ByVal type As HeaderFooterType)
            Dim item As HeaderFooter = GetItem(type)
            If item Is Nothing Then Exit Sub
            item.Deactivate()
            _Items.Remove(item)
            If GetItem(HeaderFooterType.FirstPageHeader) Is Nothing AndAlso GetItem(HeaderFooterType.FirstPageFooter) Is Nothing Then
                Styles = Styles And Not HeaderFooterStyles.DifferentFirstPage
            End If
            _Owner.PartChanged(Nothing)
        End Sub

        Friend Sub RemoveAll()
            For Each item As HeaderFooter In _Items.ToArray
                item.Deactivate()
            Next
            _Items.Clear()
            Styles = HeaderFooterStyles.None
        End Sub

        Public Function GetItem(ByVal type As HeaderFooterType) As HeaderFooter
            For Each item As HeaderFooter In _Items
                If item.Type = type Then Return item
            Next
            Return Nothing
        End Function

        ' The header or footer printed on a page.
        Friend Function ForPage(ByVal page As Integer, ByVal footer As Boolean) As HeaderFooter
            If page = 1 Then
                Dim first As HeaderFooter = GetItem(If(footer, HeaderFooterType.FirstPageFooter, HeaderFooterType.FirstPageHeader))
                If first IsNot Nothing Then Return first
            End If
            Return GetItem(If(footer, HeaderFooterType.Footer, HeaderFooterType.Header))
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _Items.ToArray.GetEnumerator
        End Function
    End Class

End Namespace
