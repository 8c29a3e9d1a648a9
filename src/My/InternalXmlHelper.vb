' Shared helpers that read or write the value or an attribute of the first element in a sequence,
' build attributes, and strip namespace declarations from elements. `CreateNamespaceAttribute`
' tags each declaration with its `XNamespace`, and `RemoveNamespaceAttributes` acts only on
' declarations carrying that tag. A tagged declaration is dropped if the same prefix and namespace
' are already in scope or already collected. Otherwise it is moved off the element into the shared
' `attributes` list, so later elements drop their duplicates. The closure class stores those three
' arguments so the element call can be made with a single argument.
Option Strict On
Option Explicit On

Namespace My

    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
    Partial Friend NotInheritable Class InternalXmlHelper

        ''' <summary>
        ''' The private constructor stops instances being created; every member is `Shared`.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
        Private Sub New()
        End Sub

        Public Shared Property Value(ByVal source As System.Collections.Generic.IEnumerable(Of System.Xml.Linq.XElement)) As String
            Get
                ' Returns the first element's `Value` on the first pass of the loop, or `Nothing`
                ' when the sequence is empty.
                For Each e In source
                    Return e.Value
                Next
                Return Nothing
            End Get
            Set(ByVal value As String)
                For Each e In source
                    e.Value = value
                    ' Only the first element is changed; an empty sequence leaves everything as it
                    ' was.
                    Exit For
                Next
            End Set
        End Property

        Public Shared Property AttributeValue(ByVal source As System.Collections.Generic.IEnumerable(Of System.Xml.Linq.XElement), ByVal name As System.Xml.Linq.XName) As String
            Get
                For Each e In source
                    ' `CStr` on an `XAttribute` yields `Nothing` when the attribute is absent, so
                    ' a missing attribute and an empty sequence give the same result.
                    Return CStr(e.Attribute(name))
                Next
                Return Nothing
            End Get
            Set(ByVal value As String)
                For Each e In source
                    ' `SetAttributeValue` with a `Nothing` value removes the attribute instead of
                    ' setting it.
                    e.SetAttributeValue(name, value)
                    Exit For
                Next
            End Set
        End Property

        Public Shared Property AttributeValue(ByVal source As System.Xml.Linq.XElement, ByVal name As System.Xml.Linq.XName) As String
            Get
                ' Single-element form of the overload above, with no first-element selection.
                Return CStr(source.Attribute(name))
            End Get
            Set(ByVal value As String)
                source.SetAttributeValue(name, value)
            End Set
        End Property

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
        Public Shared Function CreateAttribute(ByVal name As System.Xml.Linq.XName, ByVal value As Object) As System.Xml.Linq.XAttribute
            ' A `Nothing` value yields no attribute at all, and `XElement` construction ignores
            ' null content, so the attribute is simply omitted.
            If value Is Nothing Then
                Return Nothing
            Else
                Return New System.Xml.Linq.XAttribute(name, value)
            End If
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
        Public Shared Function CreateNamespaceAttribute(ByVal name As System.Xml.Linq.XName, ByVal ns As System.Xml.Linq.XNamespace) As System.Xml.Linq.XAttribute
            Dim namespaceAttribute = New System.Xml.Linq.XAttribute(name, ns.NamespaceName)
            ' This annotation is what `RemoveNamespaceAttributes` checks for; declarations without
            ' it are never touched.
            namespaceAttribute.AddAnnotation(ns)
            Return namespaceAttribute
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
        Public Shared Function RemoveNamespaceAttributes(ByVal inScopePrefixes() As String, ByVal inScopeNs() As System.Xml.Linq.XNamespace, ByVal attributes As System.Collections.Generic.List(Of System.Xml.Linq.XAttribute), ByVal obj As Object) As Object
            ' Elements go to the element overload and other enumerables to the sequence overload.
            ' `Nothing` and any other object are returned unchanged.
            If obj IsNot Nothing Then
                Dim e = TryCast(obj, System.Xml.Linq.XElement)
                If e IsNot Nothing Then
                    Return RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, e)
                Else
                    Dim ie = TryCast(obj, System.Collections.IEnumerable)
                    If ie IsNot Nothing Then
                        Return RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, ie)
                    End If
                End If
            End If
            Return obj
        End Function

        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
        Public Shared Function RemoveNamespaceAttributes(ByVal inScopePrefixes() As String, ByVal inScopeNs() As System.Xml.Linq.XNamespace, ByVal attributes As System.Collections.Generic.List(Of System.Xml.Linq.XAttribute), ByVal e As System.Xml.Linq.XElement) As System.Xml.Linq.XElement
            If e IsNot Nothing Then
                Dim att = e.FirstAttribute
                While att IsNot Nothing
                    ' `NextAttribute` is saved first because `Remove` detaches the attribute,
                    ' after which its own `NextAttribute` no longer leads to the rest of the list.
                    Dim nextAttribute = att.NextAttribute
                    If att.IsNamespaceDeclaration Then
                        Dim ns = att.Annotation(Of System.Xml.Linq.XNamespace)()
                        ' For `xmlns:p` the local name is `p`, and for a default declaration it is
                        ' `xmlns`, so default declarations are matched by that name.
                        Dim prefix = att.Name.LocalName
                        If ns IsNot Nothing Then
                            If inScopePrefixes IsNot Nothing AndAlso inScopeNs IsNot Nothing Then
                                ' The two arrays are parallel: prefix i maps to namespace i, so
                                ' `inScopeNs` must be at least as long as `inScopePrefixes`.
                                For i = 0 To inScopePrefixes.Length - 1
                                    Dim p = inScopePrefixes(i)
                                    Dim n = inScopeNs(i)
                                    ' Once the prefix matches, `att` is cleared whether or not the
                                    ' namespace matches. With `p` to `urn:a` in scope, a `p` to
                                    ' `urn:a` declaration is removed, while `p` to `urn:b` stays
                                    ' on the element and is not collected.
                                    If prefix.Equals(p) Then
                                        If (ns = n) Then
                                            att.Remove()
                                        End If
                                        att = Nothing
                                        Exit For
                                    End If
                                Next
                            End If
                            If att IsNot Nothing Then
                                If attributes IsNot Nothing Then
                                    ' The same prefix check is repeated against declarations
                                    ' already collected from earlier elements, skipping any entry
                                    ' without an `XNamespace` annotation.
                                    For i = 0 To attributes.Count - 1
                                        Dim rnd = attributes.Item(i)
                                        Dim p = rnd.Name.LocalName
                                        Dim n = rnd.Annotation(Of System.Xml.Linq.XNamespace)()
                                        If n IsNot Nothing Then
                                            If prefix.Equals(p) Then
                                                If (ns = n) Then
                                                    att.Remove()
                                                End If
                                                att = Nothing
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                                ' A declaration that matched nothing is moved into `attributes`,
                                ' so later elements with the same prefix and namespace drop
                                ' theirs.
                                If att IsNot Nothing Then
                                    att.Remove()
                                    attributes.Add(att)
                                End If
                            End If
                        End If
                    End If
                    ' Continues from the saved successor, because `att` may now be detached or
                    ' `Nothing`.
                    att = nextAttribute
                End While
            End If
            ' The same element instance comes back, modified in place.
            Return e
        End Function

        <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
        Private NotInheritable Class RemoveNamespaceAttributesClosure
            ''' <summary>
            ''' The three arguments are kept unchanged so every element processed through this
            ''' instance shares one in-scope set and one collected list.
            ''' </summary>
            Private ReadOnly m_inScopePrefixes As String()
            Private ReadOnly m_inScopeNs As System.Xml.Linq.XNamespace()
            Private ReadOnly m_attributes As System.Collections.Generic.List(Of System.Xml.Linq.XAttribute)

            <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
            Friend Sub New(ByVal inScopePrefixes As String(), ByVal inScopeNs As System.Xml.Linq.XNamespace(), ByVal attributes As System.Collections.Generic.List(Of System.Xml.Linq.XAttribute))
                m_inScopePrefixes = inScopePrefixes
                m_inScopeNs = inScopeNs
                m_attributes = attributes
            End Sub

            <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
            Friend Function ProcessXElement(ByVal elem As System.Xml.Linq.XElement) As System.Xml.Linq.XElement
                ' Forwards each element with the stored arguments.
                Return InternalXmlHelper.RemoveNamespaceAttributes(m_inScopePrefixes, m_inScopeNs, m_attributes, elem)
            End Function

            <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never)> _
            Friend Function ProcessObject(ByVal obj As Object) As Object
                ' Only elements are processed; anything else, including enumerables, is returned
                ' as is, unlike the shared `Object` overload.
                Dim elem = TryCast(obj, System.Xml.Linq.XElement)
                If elem IsNot Nothing Then
                    Return InternalXmlHelper.RemoveNamespaceAttributes(m_inScopePrefixes, m_inScopeNs, m_attributes, elem)
                Else
                    Return obj
                End If
            End Function
        End Class

    End Class

End Namespace
