''' <summary>
''' An item of a bound list with a value, a display name and an optional picture, e.g. the
''' employee filter of frmMain (ValueMember "Value", DisplayMember "Name", image "ImageBytes").
''' </summary>
Public Class NamedObject
    Private mValue As Object
    Private mName As String
    Private mImageBytes As Byte()

    Public Sub New(ByVal value As Object, ByVal name As String, Optional ByVal imageBytes As Byte() = Nothing)
        mValue = value
        mName = name
        mImageBytes = imageBytes
    End Sub

    Public ReadOnly Property Value() As Object
        Get
            Return mValue
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return mName
        End Get
    End Property

    Public ReadOnly Property ImageBytes() As Byte()
        Get
            Return mImageBytes
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return mName
    End Function
End Class
