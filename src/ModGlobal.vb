Imports System.Management
Imports System.Net
Imports System.Net.NetworkInformation

''' <summary>
''' Module-wide state that other code reads and writes directly; each get routine below overwrites
''' one or two of these fields and returns nothing.
''' </summary>
Module ModGlobal

    Public DatabaseFile As String
    Public EncryptMsg As String
    Public DecryptMsg As String
    Public CombineText As String
    Public cipherText As String

    Public HddNo As String
    Public MacAdd As String
    Public IPAdd As String
    Public ProcNo As String
    Public PCName As String

    ' The licence's own secret values are not known: these are placeholders.
    Public passPhrase As String = "PASS_PHRASE_PLACEHOLDER"
    Public saltValue As String = "SALT_VALUE_PLACEHOLDER"
    ''' <summary>
    ''' These values go together, in this order, to RijndaelSimple.Encrypt and Decrypt, so a code
    ''' decrypts only with the same set; keySize 256 yields 256 \ 8 = 32 key bytes, and initVector
    ''' must be 16 ASCII bytes to match Rijndael's 128-bit block.
    ''' </summary>
    Public hashAlgorithm As String = "SHA1"
    Public passwordIterations As Integer = 2
    Public initVector As String = "IV_PLACEHOLDER16"
    Public keySize As Integer = 256

    ''' <summary>
    ''' Starts True, and the activation tests expect it still True after a mismatched code.
    ''' </summary>
    Public lock As Boolean = True
    Public Language As String
    Public parameterLanguage As String
    Public LoadCheck As Boolean

    Public Sub getSerialKey()
        HddNo = FirstValue("SELECT SerialNumber FROM Win32_PhysicalMedia", "SerialNumber")
    End Sub

    Public Sub getProcessorNo()
        ProcNo = FirstValue("SELECT ProcessorId FROM Win32_Processor", "ProcessorId")
    End Sub

    ' The first value of the property that the WMI query answers, or "" when it answers none.
    Private Function FirstValue(ByVal query As String, ByVal propertyName As String) As String
        ' The first item with a non-null value wins, even if that value trims to "".
        For Each item As ManagementObject In New ManagementObjectSearcher(query).Get()
            If item(propertyName) IsNot Nothing Then Return item(propertyName).ToString().Trim()
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Takes the first adapter, in the order the system lists them, that is up and is not loopback.
    ''' PhysicalAddress.ToString gives its bytes as hex digits with no separators. MacAdd stays ""
    ''' when no adapter qualifies.
    ''' </summary>
    Public Sub getMACAdd()
        MacAdd = ""
        For Each adapter As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If adapter.OperationalStatus = OperationalStatus.Up AndAlso adapter.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                MacAdd = adapter.GetPhysicalAddress().ToString()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' PCName is the host name. IPAdd is the first IPv4 address that DNS resolves for it, or ""
    ''' when only IPv6 addresses or none come back.
    ''' </summary>
    Public Sub getIPAddressPC()
        IPAdd = ""
        PCName = Dns.GetHostName()
        For Each address As IPAddress In Dns.GetHostEntry(PCName).AddressList
            If address.AddressFamily = Sockets.AddressFamily.InterNetwork Then
                IPAdd = address.ToString()
                Exit For
            End If
        Next
    End Sub

End Module
