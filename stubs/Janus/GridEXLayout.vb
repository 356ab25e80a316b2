' Stand-in for the Janus GridEX layout classes (Janus.Windows.GridEX.GridEXLayout and the column
' definitions it carries). The layout is the XML the designers assign to LayoutString; the
' column definitions, format conditions, grouping, sorting and preview-row settings are read from it.

Namespace Janus.Windows.GridEX

    Public Class GridEXLayout
        Private _layoutString As String = ""
        Friend ReadOnly Columns As New List(Of GridEXColumn)
        Friend ReadOnly FormatConditions As New List(Of GridEXFormatCondition)
        Friend ReadOnly GroupColumns As New List(Of Integer)
        Friend ReadOnly SortColumns As New List(Of Integer)
        ' Simple settings of the RootTable and of the layout itself (PreviewRow, DisplayMember, ...).
        Friend ReadOnly Settings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Property LayoutString() As String
            Get
                Return _layoutString
            End Get
            Set(ByVal value As String)
                _layoutString = If(value, "")
                Parse()
            End Set
        End Property

        Friend Function Setting(ByVal name As String) As String
            Dim s As String = Nothing
            If Settings.TryGetValue(name, s) Then Return s
            Return ""
        End Function

        Friend Function IsOn(ByVal name As String) As Boolean
            Return String.Equals(Setting(name), "True", StringComparison.OrdinalIgnoreCase)
        End Function

        Private Sub Parse()
            Columns.Clear() : FormatConditions.Clear() : GroupColumns.Clear() : SortColumns.Clear() : Settings.Clear()
            If _layoutString.Trim = "" Then Exit Sub
            Dim doc As New XmlDocument
            doc.LoadXml(_layoutString)
            ReadSettings(doc.DocumentElement)
            Dim root As XmlElement = doc.DocumentElement("RootTable")
            If root Is Nothing Then Exit Sub
            ReadSettings(root)
            Dim cols As XmlElement = root("Columns")
            If cols IsNot Nothing Then
                For Each n As XmlElement In cols.ChildNodes.OfType(Of XmlElement)()
                    Dim c As New GridEXColumn
                    c.Key = Child(n, "Key", n.GetAttribute("ID"))
                    c.DataMember = Child(n, "DataMember", c.Key)
                    c.Caption = Child(n, "Caption", c.Key)
                    c.Position = CInt(Child(n, "Position", CStr(Columns.Count)))
                    c.Visible = Child(n, "Visible", "True") <> "False"
                    c.Width = CInt(Child(n, "Width", "0"))
                    c.IsCheckBox = Child(n, "ColumnType", "") = "CheckBox"
                    c.HasButton = Child(n, "ButtonStyle", "") <> ""
                    c.Selectable = Child(n, "Selectable", "True") <> "False"
                    c.HideWhenGrouped = Child(n, "HideWhenGrouped", "False") = "True"
                    Columns.Add(c)
                Next
            End If
            Dim conds As XmlElement = root("FormatConditions")
            If conds IsNot Nothing Then
                For Each n As XmlElement In conds.ChildNodes.OfType(Of XmlElement)()
                    Dim f As New GridEXFormatCondition
                    f.ColIndex = CInt(Child(n, "ColIndex", "0"))
                    f.Value1 = Child(n, "Value1", "")
                    Dim st As XmlElement = n("FormatStyle")
                    If st IsNot Nothing Then
                        f.ForeColor = ColorOf(Child(st, "ForeColor", ""))
                        f.Bold = Child(st, "FontBold", "") = "True"
                        f.Italic = Child(st, "FontItalic", "") = "True"
                    End If
                    st = n("PreviewRowFormatStyle")
                    If st IsNot Nothing Then f.PreviewForeColor = ColorOf(Child(st, "ForeColor", ""))
                    FormatConditions.Add(f)
                Next
            End If
            ReadIndexes(root("Groups"), GroupColumns)
            ReadIndexes(root("SortKeys"), SortColumns)
        End Sub

        Private Sub ReadSettings(ByVal parent As XmlElement)
            For Each n As XmlElement In parent.ChildNodes.OfType(Of XmlElement)()
                If Not n.HasChildNodes OrElse n.ChildNodes.Count = 1 AndAlso TypeOf n.FirstChild Is XmlText Then
                    Settings(n.Name) = n.InnerText
                End If
            Next
        End Sub

        Private Shared Sub ReadIndexes(ByVal parent As XmlElement, ByVal target As List(Of Integer))
            If parent Is Nothing Then Exit Sub
            For Each n As XmlElement In parent.ChildNodes.OfType(Of XmlElement)()
                target.Add(CInt(Child(n, "ColIndex", "0")))
            Next
        End Sub

        Private Shared Function Child(ByVal parent As XmlElement, ByVal name As String, ByVal fallback As String) As String
            Dim n As XmlElement = parent(name)
            If n Is Nothing Then Return fallback
            Return n.InnerText
        End Function

        Private Shared Function ColorOf(ByVal name As String) As Color
            If name = "" Then Return Color.Empty
            Return Color.FromName(name)
        End Function

        ' The column whose values the format condition tests, the value and the style it applies.
        Friend Function ConditionFor(ByVal row As Object) As GridEXFormatCondition
            For Each f As GridEXFormatCondition In FormatConditions
                If f.ColIndex < Columns.Count Then
                    Dim v As Object = DataAccess.Field(row, Columns(f.ColIndex).DataMember)
                    ' The layout's condition operator is never read, so a condition here matches
                    ' only when the field's text equals Value1, ignoring case, and the first such
                    ' condition wins. GridEX itself evaluates each format condition with its own
                    ' ConditionOperator, such as NotEqual.
                    If v IsNot Nothing AndAlso String.Equals(v.ToString, f.Value1, StringComparison.OrdinalIgnoreCase) Then Return f
                End If
            Next
            Return Nothing
        End Function
    End Class

    Public Class GridEXColumn
        Public Property Key As String = ""
        Public Property DataMember As String = ""
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True
        Public Property Width As Integer
        Friend Position As Integer
        Friend IsCheckBox As Boolean
        Friend HasButton As Boolean
        Friend Selectable As Boolean = True
        Friend HideWhenGrouped As Boolean
    End Class

    Friend Class GridEXFormatCondition
        Public ColIndex As Integer
        Public Value1 As String
        Public ForeColor As Color = Color.Empty
        Public PreviewForeColor As Color = Color.Empty
        Public Bold As Boolean
        Public Italic As Boolean
    End Class

    ' Reads the rows of a DataSource/DataMember pair and the fields of a row.
    Friend Module DataAccess
        Public Function GetList(ByVal source As Object, ByVal member As String) As IList
            If source Is Nothing Then Return Nothing
            If TypeOf source Is DataSet Then
                Dim ds As DataSet = DirectCast(source, DataSet)
                If String.IsNullOrEmpty(member) OrElse Not ds.Tables.Contains(member) Then Return Nothing
                Return ds.Tables(member).DefaultView
            End If
            If TypeOf source Is DataTable Then Return DirectCast(source, DataTable).DefaultView
            If TypeOf source Is IListSource Then Return DirectCast(source, IListSource).GetList()
            Return TryCast(source, IList)
        End Function

        Public Function Field(ByVal row As Object, ByVal member As String) As Object
            If row Is Nothing Then Return Nothing
            If String.IsNullOrEmpty(member) Then Return row
            Dim v As Object = Nothing
            If TypeOf row Is DataRowView Then
                Dim drv As DataRowView = DirectCast(row, DataRowView)
                If Not drv.DataView.Table.Columns.Contains(member) Then Return Nothing
                v = drv(member)
            Else
                Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(row).Find(member, True)
                If p Is Nothing Then Return Nothing
                v = p.GetValue(row)
            End If
            If v Is DBNull.Value Then Return Nothing
            Return v
        End Function

        Public Function Text(ByVal row As Object, ByVal member As String) As String
            Dim v As Object = Field(row, member)
            If v Is Nothing Then Return ""
            Return v.ToString
        End Function

        ' Compares a value given by the code with one read from a row (an Integer against an Int32
        ' or Int16 column, a String against a String).
        Public Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is DBNull.Value Then a = Nothing
            If b Is DBNull.Value Then b = Nothing
            If a Is Nothing OrElse b Is Nothing Then Return a Is Nothing AndAlso b Is Nothing
            If a.Equals(b) Then Return True
            If IsNumeric(a) AndAlso IsNumeric(b) AndAlso Not TypeOf a Is String AndAlso Not TypeOf b Is String Then Return CDec(a) = CDec(b)
            Return String.Equals(a.ToString, b.ToString)
        End Function
    End Module

End Namespace
