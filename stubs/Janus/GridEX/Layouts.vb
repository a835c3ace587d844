' Stand-in for the Janus grid layouts (Janus.Windows.GridEX.GridEXLayout and
' GridEXLayoutCollection): a tree of named layouts whose LayoutString is XML; a child marked
' Incremental="true" is applied over its parent.

Namespace Janus.Windows.GridEX
    Public Class GridEXLayout
        Public Property Key As String
        Public Property Tag As Object
        Public Property LayoutString As String
        Public Property IsCurrentLayout As Boolean
        Public Property DataMember As String
        Public ReadOnly Property LayoutReferences As New List(Of Janus.Windows.Common.Layouts.JanusLayoutReference)
        Public ReadOnly Property ChildLayouts As GridEXLayoutCollection
        Friend Parent As GridEXLayout
        Friend Owner As GridEXLayoutCollection

        Public Sub New()
            ChildLayouts = New GridEXLayoutCollection(Nothing, Me)
        End Sub

        Friend ReadOnly Property Grid As GridEX
            Get
                Dim l As GridEXLayout = Me
                While l.Parent IsNot Nothing : l = l.Parent : End While
                If l.Owner Is Nothing Then Return Nothing
                Return l.Owner.Grid
            End Get
        End Property

        ' Stores the grid's present state (columns, sort keys, groups, view) in this layout.
        Public Sub Update()
            Dim g As GridEX = Grid
            If g IsNot Nothing AndAlso g.CurrentLayout Is Me Then LayoutString = g.GetLayoutXml().ToString(SaveOptions.DisableFormatting)
        End Sub

        ' The layout's full settings, with an incremental layout merged over its parent's.
        Friend Function Resolve() As XElement
            Dim own As XElement = JanusStandIn.LayoutXml.Parse(LayoutString)
            If own Is Nothing Then own = New XElement("GridEXLayoutData")
            If Parent IsNot Nothing AndAlso String.Equals(CStr(own.Attribute("Incremental")), "true", StringComparison.OrdinalIgnoreCase) Then
                Return JanusStandIn.LayoutXml.Merge(Parent.Resolve(), own)
            End If
            Return own
        End Function
    End Class

    Public Class GridEXLayoutCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXLayout)
        Friend Grid As GridEX
        Private mParent As GridEXLayout

        Friend Sub New(ByVal grid As GridEX, ByVal parent As GridEXLayout)
            Me.Grid = grid : mParent = parent
        End Sub

        Public Sub AddRange(ByVal layouts As GridEXLayout())
            For Each l As GridEXLayout In layouts : Add(l) : Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridEXLayout)
            item.Parent = mParent : item.Owner = Me
            MyBase.InsertItem(index, item)
        End Sub

        Friend Function Find(ByVal key As String) As GridEXLayout
            For Each l As GridEXLayout In Me
                If l.Key = key Then Return l
                Dim c As GridEXLayout = l.ChildLayouts.Find(key)
                If c IsNot Nothing Then Return c
            Next
            Return Nothing
        End Function

        Friend Function FindCurrent() As GridEXLayout
            For Each l As GridEXLayout In Me
                If l.IsCurrentLayout Then Return l
                Dim c As GridEXLayout = l.ChildLayouts.FindCurrent()
                If c IsNot Nothing Then Return c
            Next
            Return Nothing
        End Function

        ' The .gxl file: <GridEXLayoutFile><Layout Key Tag Current><LayoutString/>children</Layout>...
        Friend Function ToXml(ByVal current As GridEXLayout) As List(Of XElement)
            Dim r As New List(Of XElement)
            For Each l As GridEXLayout In Me
                Dim e As New XElement("Layout", New XAttribute("Key", If(l.Key, "")), New XElement("LayoutString", If(l.LayoutString, "")))
                If l.Tag IsNot Nothing Then e.SetAttributeValue("Tag", CStr(l.Tag))
                If l Is current Then e.SetAttributeValue("Current", "true")
                e.Add(l.ChildLayouts.ToXml(current))
                r.Add(e)
            Next
            Return r
        End Function

        Friend Sub FromXml(ByVal parent As XElement)
            For Each e As XElement In parent.Elements("Layout")
                Dim l As New GridEXLayout With {.Key = CStr(e.Attribute("Key")), .LayoutString = CStr(e.Element("LayoutString"))}
                If e.Attribute("Tag") IsNot Nothing Then l.Tag = CStr(e.Attribute("Tag"))
                l.IsCurrentLayout = e.Attribute("Current") IsNot Nothing
                Add(l)
                l.ChildLayouts.FromXml(e)
            Next
        End Sub
    End Class
End Namespace

Namespace JanusStandIn
    ' Reads layout XML leniently: a closing tag that matches no open element closes the
    ' innermost one, so a mistyped end tag does not lose the layout.
    Friend Module LayoutXml
        Private ReadOnly Tokens As New Regex("<(/?)([\w:.\-]+)([^<>]*?)(/?)>|([^<]+)")
        Private ReadOnly Attrs As New Regex("([\w:.\-]+)\s*=\s*""([^""]*)""")

        Function Parse(ByVal s As String) As XElement
            Dim root As New XElement("root")
            Dim stack As New List(Of XElement) From {root}
            If s Is Nothing Then Return Nothing
            For Each m As Match In Tokens.Matches(s)
                Dim top As XElement = stack(stack.Count - 1)
                If m.Groups(5).Success Then
                    If top IsNot root Then top.Add(New XText(WebUtility.HtmlDecode(m.Groups(5).Value)))
                ElseIf m.Groups(1).Value = "/" Then
                    Dim i As Integer = stack.FindLastIndex(Function(x) x.Name.LocalName = m.Groups(2).Value)
                    If i <= 0 Then i = stack.Count - 1
                    If i > 0 Then stack.RemoveRange(i, stack.Count - i)
                Else
                    Dim el As New XElement(m.Groups(2).Value)
                    For Each a As Match In Attrs.Matches(m.Groups(3).Value)
                        el.SetAttributeValue(a.Groups(1).Value, WebUtility.HtmlDecode(a.Groups(2).Value))
                    Next
                    top.Add(el)
                    If m.Groups(4).Value <> "/" Then stack.Add(el)
                End If
            Next
            Return root.Elements().FirstOrDefault()
        End Function

        Function Merge(ByVal parent As XElement, ByVal child As XElement) As XElement
            Dim r As New XElement(parent)
            For Each ce As XElement In child.Elements()
                If ce.Name.LocalName = "RootTable" AndAlso r.Element("RootTable") IsNot Nothing Then
                    MergeTable(r.Element("RootTable"), ce)
                Else
                    Replace(r, ce)
                End If
            Next
            Return r
        End Function

        Private Sub MergeTable(ByVal t As XElement, ByVal ct As XElement)
            For Each ce As XElement In ct.Elements()
                Dim cols As XElement = t.Element("Columns")
                If ce.Name.LocalName = "Columns" AndAlso cols IsNot Nothing Then
                    For Each cc As XElement In ce.Elements()
                        Dim id As String = CStr(cc.Attribute("ID"))
                        Dim pc As XElement = cols.Elements().FirstOrDefault(Function(x) CStr(x.Attribute("ID")) = id)
                        If pc Is Nothing Then
                            cols.Add(New XElement(cc))
                        Else
                            For Each x As XElement In cc.Elements() : Replace(pc, x) : Next
                        End If
                    Next
                Else
                    Replace(t, ce)
                End If
            Next
        End Sub

        Sub Replace(ByVal target As XElement, ByVal e As XElement)
            Dim old As XElement = target.Element(e.Name)
            If old Is Nothing Then target.Add(New XElement(e)) Else old.ReplaceWith(New XElement(e))
        End Sub

        Function Text(ByVal e As XElement, ByVal name As String, Optional ByVal def As String = Nothing) As String
            If e Is Nothing Then Return def
            Dim c As XElement = e.Element(name)
            If c Is Nothing OrElse c.Attribute("UseDefault") IsNot Nothing Then Return def
            Return c.Value
        End Function

        Function Bool(ByVal e As XElement, ByVal name As String, ByVal def As Boolean) As Boolean
            Dim s As String = Text(e, name)
            If s Is Nothing Then Return def
            Return String.Equals(s.Trim(), "True", StringComparison.OrdinalIgnoreCase)
        End Function

        Function Int(ByVal e As XElement, ByVal name As String, ByVal def As Integer) As Integer
            Dim v As Integer
            If Integer.TryParse(Text(e, name), v) Then Return v
            Return def
        End Function

        Function EnumVal(Of T As Structure)(ByVal e As XElement, ByVal name As String, ByVal def As T) As T
            Dim v As T = Nothing
            If [Enum].TryParse(Of T)(Text(e, name, ""), True, v) Then Return v
            Return def
        End Function

        ' Sets (or, for Nothing, removes) a child element's text.
        Sub Put(ByVal e As XElement, ByVal name As String, ByVal value As Object)
            If e.Element(name) IsNot Nothing Then e.Element(name).Remove()
            If value IsNot Nothing Then e.Add(New XElement(name, Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)))
        End Sub
    End Module
End Namespace
