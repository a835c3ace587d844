Imports System
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Data
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.IO

''' <summary>
''' Shared Triple DES helper that turns a string into Base64 ciphertext and back. It uses one fixed
''' key and IV for every call, so the same input always gives the same output, which DemoMaker
''' relies on to derive a stable registry subkey name from its EncryptionKey.
''' </summary>
Public Class CCryptography

    ' placeholder: supply the real key and IV
    Private Shared key() As Byte _
    = {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8, &H9, &HA, &HB, &HC, &HD, &HE, &HF, &H10, &H11, &H12, &H13, &H14, &H15, &H16, &H17, &H18}
    Private Shared iv() As Byte = {&H1, &H2, &H3, &H4, &H5, &H6, &H7, &H8}

    ''' <summary>
    ''' The text goes through a StreamWriter into a CryptoStream over a MemoryStream. The writer
    ''' must be flushed before FlushFinalBlock so that every byte reaches the encryptor before the
    ''' padded final block is written.
    ''' </summary>
    Public Shared Function Encrypt(ByVal plainText As String) As String
        Dim des As New TripleDESCryptoServiceProvider

        Dim mStream As MemoryStream = New MemoryStream

        Dim encStream As CryptoStream = _
        New CryptoStream(mStream, des.CreateEncryptor(key, iv), _
        CryptoStreamMode.Write)
        Dim sWriter As StreamWriter = New StreamWriter(encStream)

        sWriter.Write(plainText)
        sWriter.Flush()
        encStream.FlushFinalBlock()
        mStream.Flush()

        ' GetBuffer returns the whole internal buffer, which can be longer than the data, so only
        ' the first Length bytes are encoded.
        Return Convert.ToBase64String(mStream.GetBuffer(), 0, _
        CInt(mStream.Length))
    End Function

    ''' <summary>
    ''' Reverses Encrypt by decoding the Base64, decrypting with the same key and IV, and reading
    ''' the text to its end. Input that did not come from Encrypt makes the decoding or decryption
    ''' throw.
    ''' </summary>
    Public Shared Function Decrypt(ByVal encodedText As String) As String
        Dim des As New TripleDESCryptoServiceProvider

        Dim b64Decoded As Byte() = Convert.FromBase64String(encodedText)

        Dim mStream As MemoryStream = _
        New MemoryStream(b64Decoded)
        Dim encStream As CryptoStream = _
        New CryptoStream(mStream, des.CreateDecryptor(key, iv), _
        CryptoStreamMode.Read)
        Dim sReader As StreamReader = _
        New StreamReader(encStream)

        Return sReader.ReadToEnd
    End Function

End Class

'''<summary>
'''Provides shareware distribution licensing for applications.  Generates a license expiration, or
''' usage counter for registering with Windows in a way that is unique for each unique string (usually a name or company).
''' </summary>
Public Class DemoMaker
    Inherits System.ComponentModel.Component
    Private components As IContainer
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub
    ''' <summary>
    ''' dmDate treats Expires as a calendar date, dmDay as a number of days counted from the first
    ''' run, and dmUsage as the number of calls to Expired that are allowed.
    ''' </summary>
    Public Enum Type As Byte
        dmDate = 0
        dmDay = 1
        dmUsage = 2
    End Enum
    ''' <summary>
    ''' Holds either a date string or a count, depending on msType. Expired parses it again on every
    ''' call.
    ''' </summary>
    Private msExpires As String
    ''' <summary>
    ''' The encrypted form of msKey, used as the subkey name under HKEY_CLASSES_ROOT\appt where the
    ''' trial record is kept.
    ''' </summary>
    Private msEncryptedKey As String
    Private msKey As String
    Private msType As DemoMaker.Type

    ''' <summary>
    ''' Written only by Expired and read through the Status properties, so these fields reflect the
    ''' most recent call.
    ''' </summary>
    Private msStatusText As String
    Private msStatusDaysRemaining As Integer = 0
    Private msStatusUsesRemining As Integer = 0

    Public Property EncryptionKey() As String
        Get
            Return msKey
        End Get
        Set(ByVal Value As String)
            ' The constructor assigns the field directly and leaves the key empty, so this check
            ' never runs for the default value.
            If Value.Length < 4 Then
                Throw New Exception("Encryption Key must be at least 4 characters long.")
            End If
            msKey = Value
        End Set
    End Property
    Public Property ExpirationType() As Type
        Get
            Return msType
        End Get
        Set(ByVal Value As Type)
            msType = Value
        End Set
    End Property
    Public Property Expires() As String
        Get
            Return msExpires
        End Get
        Set(ByVal Value As String)
            msExpires = Value
        End Set
    End Property

    Public ReadOnly Property StatusText() As String
        Get
            Return msStatusText
        End Get
    End Property
    Public ReadOnly Property StatusDaysRemaining() As Integer
        Get
            Return msStatusDaysRemaining
        End Get
    End Property
    Public ReadOnly Property StatusUsesRemaining() As Integer
        Get
            Return msStatusUsesRemining
        End Get
    End Property

    Public Sub New()

        ' Defaults to a seven-day trial counted from the first run. Because the key is empty,
        ' Expired throws until EncryptionKey is set.
        msExpires = "7"
        msKey = ""
        msType = DemoMaker.Type.dmDay

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Deletes the registry record for the current key, so the next call to Expired starts a new
    ''' trial. Any failure, such as the record not existing, is ignored.
    ''' </summary>
    Public Sub Reset()
        Dim tmp As String
        msEncryptedKey = CCryptography.Encrypt(msKey)
        tmp = "appt\" & msEncryptedKey
        Try
            Registry.ClassesRoot.DeleteSubKey(tmp)
        Catch se As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Validates Expires, then looks up the registry record named by the encrypted key. On the
    ''' first run it creates the record and reports the trial as not expired. Otherwise it decides
    ''' from the stored type, allowance, dates and use count, updating the Status properties along
    ''' the way.
    ''' </summary>
    Public Function Expired() As Boolean

        Dim DateValue As Date
        Dim Created As Date
        Dim cacheDate As Date
        Dim cacheType As Type
        Dim Uses As Integer
        Dim NumValue, cacheAllowed As Integer

        Dim cacheValue As String


        Dim CacheKey As RegistryKey
        Dim DeleteCache As Integer

        Dim AllowedValue As String = msExpires

        If msType <> Type.dmDate Then
            Try
                NumValue = Integer.Parse(msExpires)
            Catch e As Exception
                Throw New Exception("'Expires' field for type '" & msType.ToString() & "' must be numeric.")
            End Try
        Else 'Type = dmDate
            Try
                ' For dmDate a date already in the past returns True at once, before the registry
                ' is touched.
                DateValue = Date.Parse(msExpires)
                If DateValue < Date.Today Then
                    msStatusDaysRemaining = 0
                    msStatusText = "Expired"
                    Return True
                End If
            Catch e As Exception
                Throw New Exception("'Expires' field for type '" & msType.ToString() & "', must be a valid date (mm/dd/yy).")
            End Try
        End If

        ' Guards against the empty key left by the constructor, because an empty key would name
        ' the same record for every caller.
        If msKey.Length < 2 Then
            Throw New Exception("Encryption Key must be at least two characters long.")
        End If
        msEncryptedKey = CCryptography.Encrypt(msKey)
        ' Opened writable because the dmUsage branch writes the Us value back to this key.
        CacheKey = Registry.ClassesRoot.OpenSubKey("appt\" & msEncryptedKey, True)
        If CacheKey Is Nothing Then
            ' First run: every value is stored encrypted. Ty holds the type name, Wh the
            ' allowance, WD a date, Cr the creation day, Us the use count and Dy a flag.
            CacheKey = Registry.ClassesRoot.CreateSubKey("appt\" & msEncryptedKey)

            Dim vType As Type = msType
            Select Case vType

                Case Type.dmDate
                    ' Gives the whole days from today to the Expires date; for example, a date 10
                    ' days ahead gives "10".
                    AllowedValue = DateValue.Subtract(Date.Today).TotalDays.ToString
            End Select

            CacheKey.SetValue("Ty", CCryptography.Encrypt(vType.ToString()))
            Select Case vType
                Case Type.dmDate
                    CacheKey.SetValue("Wh", CCryptography.Encrypt("0"))
                    CacheKey.SetValue("WD", CCryptography.Encrypt(msExpires))
                    msStatusDaysRemaining = CInt(AllowedValue)
                    msStatusText = StatusString(Type.dmDate, CInt(AllowedValue))
                Case Else
                    CacheKey.SetValue("Wh", CCryptography.Encrypt(msExpires))
                    CacheKey.SetValue("WD", CCryptography.Encrypt(Date.Today.ToString()))
                    If vType = Type.dmUsage Then
                        ' The first call counts as one use, because Us is stored as "1". With
                        ' Expires "5", four uses are reported as remaining.
                        msStatusUsesRemining = NumValue - 1
                        msStatusText = StatusString(Type.dmUsage, NumValue - 1)
                    ElseIf vType = Type.dmDay Then

                        msStatusDaysRemaining = NumValue
                        msStatusText = StatusString(Type.dmDay, NumValue)
                    Else
                        msStatusDaysRemaining = NumValue
                        msStatusText = StatusString(Type.dmDate, NumValue)

                    End If
            End Select
            CacheKey.SetValue("Cr", CCryptography.Encrypt(Date.Today.ToString()))
            CacheKey.SetValue("Us", CCryptography.Encrypt("1"))
            CacheKey.SetValue("Dy", CCryptography.Encrypt("1"))
            CacheKey.Close()
            Return False 'Not expired
        End If
        'RegistryKey Key exists (has been registered before).
        'Get Cache Values.
        cacheValue = CCryptography.Decrypt(CStr(CacheKey.GetValue("Ty")))
        cacheAllowed = CInt(CCryptography.Decrypt(CStr(CacheKey.GetValue("Wh"))))
        cacheDate = CDate(CCryptography.Decrypt(CStr(CacheKey.GetValue("WD"))))
        Uses = CInt(CCryptography.Decrypt(CStr(CacheKey.GetValue("Us"))))
        DeleteCache = CInt(CCryptography.Decrypt(CStr(CacheKey.GetValue("Dy"))))
        Created = CDate(CCryptography.Decrypt(CStr(CacheKey.GetValue("Cr"))))
        ' A stored type name other than dmDay or dmUsage is treated as dmDate.
        cacheType = Type.dmDate
        If cacheValue = "dmDay" Then
            cacheType = Type.dmDay
        ElseIf cacheValue = "dmUsage" Then
            cacheType = Type.dmUsage
        End If

        If cacheType <> msType Or cacheValue = Type.dmDate.ToString Then
            'Reset cache values if type has been changed or if demo type is dmDate, the Expires date has been changed.
            If cacheDate <> DateValue Then
                'Expires value has been changed, reset cache values.
                Registry.ClassesRoot.DeleteSubKey("appt\" & msEncryptedKey)
                msStatusText = "Expired"
                ' The record is already deleted, so the recursive call takes the first-run path
                ' and returns its result and status.
                Return Expired()
            End If


        ElseIf (cacheType <> msType Or cacheValue = Type.dmDay.ToString Or cacheValue = Type.dmUsage.ToString) AndAlso cacheAllowed <> CInt(msExpires) Then
            'Reset cache values if demo type is dmUsage or dmDay and Expires value has been changed.
            Registry.ClassesRoot.DeleteSubKey("appt\" & msEncryptedKey)
            msStatusText = "Expired"
            ' As on the other reset path, the recursion recreates the record with the current
            ' Expires value.
            Return Expired()
        End If

        If cacheType = Type.dmDate Then
            ' Days truncates toward zero, so on the expiry date itself datediff is 0 and the trial
            ' is still not expired.
            Dim datediff As Integer = cacheDate.Subtract(Date.Today).Days
            If datediff < 0 Then
                msStatusText = "Expired"
                Return True
            Else
                msStatusDaysRemaining = datediff
                msStatusText = StatusString(cacheType, datediff)
                Return False
            End If

        ElseIf cacheType = Type.dmUsage Then

            ' Uses counts every call, including the first. With Wh of 5, calls one to five return
            ' False, reporting 4, 3, 2, 1 and 0 uses remaining, and the sixth call returns True.
            If Uses >= cacheAllowed Then
                msStatusText = "Expired"
                Return True 'Bailout
            Else
                Uses += 1
                CacheKey.SetValue("Us", CCryptography.Encrypt(Uses.ToString()))
            End If
            Dim remaining As Integer = cacheAllowed - Uses
            msStatusUsesRemining = remaining
            msStatusText = StatusString(cacheType, remaining)
            Return False

        ElseIf cacheType = Type.dmDay Then
            ' The deadline is the creation day plus Wh days. With Wh of 7, a call six days later
            ' reports 1 day remaining, and on the seventh day remaining is 0, which counts as
            ' expired, unlike in the dmDate branch.
            Dim TempDate As DateTime = Created.AddDays(cacheAllowed)
            Dim tempVal As TimeSpan = TempDate.Subtract(Date.Today)
            Dim remaining As Integer = tempVal.Days
            If remaining <= 0 Then
                msStatusText = "Expired"
                Return True
            Else
                msStatusDaysRemaining = remaining
                msStatusText = StatusString(cacheType, remaining)
                Return False
            End If
        End If
        Return False
    End Function


    ''' <summary>
    ''' Uses the singular form only when remaining is exactly 1, and the plural for every other
    ''' value, including 0. dmDay and dmDate share the day wording.
    ''' </summary>
    Private Function StatusString(ByVal demoType As DemoMaker.Type, ByVal remaining As Integer) As String
        Dim Times As String
        Dim status As String = ""
        If demoType = Type.dmUsage Then
            If remaining = 1 Then
                Times = "is " & remaining & " use"
            Else
                Times = "are " & remaining & " uses"
            End If
            status = "There " & Times & " remaining for evaluation"


        Else

            If remaining = 1 Then
                Times = "is " & remaining & " day"
            Else
                Times = "are " & remaining & " days"
            End If
            status = "There " & Times & " remaining for evaluation"

        End If
        Return status
    End Function
#Region " Component Designer generated code "

    'Clean up the component list
    Protected Overloads Sub Dispose(ByVal disposing As Boolean)
        ' The contained components are disposed only on an explicit Dispose, while the base class
        ' is always called so its own cleanup runs.
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


#End Region


End Class
