' Loads a catalogue of products, and of named groups of those products, from library.xml in the
' executable's folder into the two public lists. LoadLibrary fills Products first and then builds
' each group by resolving its product entries through GetProduct, so a group holds the same
' Product objects that are in Products. GetProduct is a linear search by model name.
Imports System.Xml

Public Class DeviceLib

    Public Products As New List(Of Product)
    Public Groups As New List(Of Group)

    Public Sub LoadLibrary()
        Dim p As String = Application.StartupPath & "\library.xml"

        ' When the file is absent, neither list is cleared, so earlier contents stay in place and
        ' only a message box is shown.
        If System.IO.File.Exists(p) = True Then
            Dim libDocument As New XmlDocument()
            libDocument.Load(p)
            Groups.Clear()
            Products.Clear()
            ' Products are parsed before groups because each group entry is resolved against this
            ' list.
            Dim nodeProducts As XmlElement = libDocument.SelectSingleNode("//products")
            If nodeProducts IsNot Nothing Then
                For Each nodeProduct As XmlElement In nodeProducts.SelectNodes("./product")
                    ' A product element without a name attribute is skipped; cflink is optional,
                    ' and without it CFLink stays 0.
                    If nodeProduct.HasAttribute("name") Then
                        Dim thisProduct As New Product
                        thisProduct.Model = nodeProduct.Attributes("name").Value
                        If nodeProduct.HasAttribute("cflink") Then
                            thisProduct.CFLink = CommonCode.HexString2Integer(nodeProduct.Attributes("cflink").Value)
                        End If
                        thisProduct.Desc = nodeProduct.InnerText
                        Products.Add(thisProduct)
                    End If
                Next
            End If

            Dim nodeGroups As XmlElement = libDocument.SelectSingleNode("//groups")
            If nodeGroups IsNot Nothing Then
                For Each nodeGroup As XmlElement In nodeGroups.SelectNodes("./group")
                    If nodeGroup.HasAttribute("name") Then
                        Dim thisGroup As New Group
                        thisGroup.Name = nodeGroup.Attributes("name").Value

                        For Each nodeProduct As XmlElement In nodeGroup.SelectNodes("./product")
                            Dim thisProduct As Product = GetProduct(nodeProduct.InnerText)
                            ' A group entry naming a model not in Products is dropped, so a group
                            ' can end up with fewer products than listed, or none.
                            If thisProduct IsNot Nothing Then
                                thisGroup.Products.Add(thisProduct)
                            End If
                        Next
                        Groups.Add(thisGroup)
                    End If
                Next
            End If
        Else
            MsgBox("Device Library file '" & p & "' is missing.")
        End If
    End Sub

    Public Function GetProduct(Model As String) As Product
        For Each Product As Product In Products
            ' The first match wins, so with duplicate model names the later products are never
            ' returned; Nothing means no match.
            If Product.Model = Model Then Return Product
        Next
        Return Nothing
    End Function

    Public Class Product
        Public Model As String
        Public CFLink As Integer
        Public Desc As String
    End Class

    Public Class Group
        Public Name As String
        Public Products As New List(Of Product)

    End Class

End Class
