''' <summary>
''' A node of the catalog tree shown in the tree view and the button bar. Key matches a button bar
''' item's Key; ImageIndex is an index into frmMain.imlSmallIcons.
''' </summary>
Public Class CatalogNode
    Public Name As String
    Public Key As String
    Public ImageIndex As Integer
    Public CatalogType As CatalogType
    Public Catalogs() As CatalogNode

    Public Sub New(ByVal name As String, ByVal key As String, ByVal imageIndex As Integer, ByVal catalogType As CatalogType, ByVal ParamArray catalogs() As CatalogNode)
        Me.Name = name
        Me.Key = key
        Me.ImageIndex = imageIndex
        Me.CatalogType = catalogType
        Me.Catalogs = catalogs
    End Sub
End Class
