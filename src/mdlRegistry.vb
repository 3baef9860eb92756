' Keeps the application's settings as named values in the Windows registry and exposes each one as
' a typed property. One class works on the local-machine hive and holds a master-file flag and
' location. The other works on the current-user hive and holds per-user options such as window
' position, colours, fonts, alert and sound switches, and reminder numbers and times. Each
' constructor opens or creates the subkey and stores it in the Key field, so an instance must be
' constructed before any property is used. After that, each getter reads straight from the
' registry with a default for a missing value, and each setter writes immediately, with nothing
' cached in between.
Imports Microsoft.Win32

Public Class regDataAll
    ''' <summary>
    ''' Shared by both properties of this class; it may be read-only when the writable open in the
    ''' constructor was refused.
    ''' </summary>
    Dim Key As RegistryKey
    Const RegistryPath As String = "Software\LorraTec\DateWizard\"

    ''' <summary>
    ''' RegistryKey.SetValue stores a Boolean as the text "True" or "False". The getter gets that
    ''' string back and VB converts it to Boolean on return, giving False when the value has never
    ''' been written.
    ''' </summary>
    Public Property masterFile() As Boolean
        Get
            Return Key.GetValue("masterFile", False)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("masterFile", Value)
        End Set
    End Property


    Public Property masterFileLoc() As String
        Get
            ' The empty string is returned when the value does not exist yet, so callers should
            ' check masterFile or the text itself before using the location.
            Return Key.GetValue("masterFileLoc", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("masterFileLoc", Value)
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        ' The key is opened writable where the user may write the machine-wide hive, and for
        ' reading elsewhere. It is created only when it does not exist yet.
        Try
            Key = Registry.LocalMachine.OpenSubKey(RegistryPath, True)
        Catch ex As System.Security.SecurityException
            Key = Registry.LocalMachine.OpenSubKey(RegistryPath)
        End Try
        If Key Is Nothing Then
            ' CreateSubKey returns a writable key, so on the first run the setters work even when
            ' the fallback open above returned nothing.
            Key = Registry.LocalMachine.CreateSubKey(RegistryPath)
        End If
    End Sub
End Class
''' <summary>
''' Same subkey path as regDataAll, but under the current user, so each Windows account keeps its
''' own copy of these settings.
''' </summary>
Public Class registryData
    Dim Key As RegistryKey
    Public Const RegistryPath As String = "Software\LorraTec\DateWizard\"
    Public Property remFileLoc() As String
        Get
            ' The default for a missing value is whatever defRemFile holds at the moment of the
            ' read, not a fixed literal.
            Return Key.GetValue("remFileLoc", defRemFile)
        End Get
        Set(ByVal Value As String)
            Key.SetValue("remFileLoc", Value)
        End Set
    End Property

    Public Property sendEmailAddr() As String
        Get
            Return Key.GetValue("sendEmailAddr", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("sendEmailAddr", Value)
        End Set
    End Property

    Public Property serverName() As String
        Get
            Return Key.GetValue("serverName", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("serverName", Value)
        End Set
    End Property
    ''' <summary>
    ''' Window position is held as text. A missing value reads as an empty string, which callers
    ''' must treat as "no saved position" before converting it to a number.
    ''' </summary>
    Public Property dwTop() As String
        Get
            Return Key.GetValue("dwTop", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("dwTop", Value)
        End Set
    End Property
    Public Property dwLeft() As String
        Get
            Return Key.GetValue("dwLeft", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("dwLeft", Value)
        End Set
    End Property
    ''' <summary>
    ''' Colour and font settings are plain strings with an empty-string default; their format
    ''' depends only on what callers write.
    ''' </summary>
    Public Property clTitleBackColor() As String
        Get
            Return Key.GetValue("clTitleBackColor", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("clTitleBackColor", Value)
        End Set
    End Property
    Public Property clTitleForeColor() As String
        Get
            Return Key.GetValue("clTitleForeColor", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("clTitleForeColor", Value)
        End Set
    End Property
    Public Property clTrailingForeColor() As String
        Get
            Return Key.GetValue("clTrailingForeColor", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("clTrailingForeColor", Value)
        End Set
    End Property
    Public Property clBackColor() As String
        Get
            Return Key.GetValue("clBackColor", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("clBackColor", Value)
        End Set
    End Property
    Public Property clForeColor() As String
        Get
            Return Key.GetValue("clForeColor", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("clForeColor", Value)
        End Set
    End Property
    Public Property whichClick() As String
        Get
            Return Key.GetValue("whichClick", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("whichClick", Value)
        End Set
    End Property
    Public Property fontName() As String
        Get
            Return Key.GetValue("fontName", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("fontName", Value)
        End Set
    End Property
    Public Property clFontSize() As String
        Get
            Return Key.GetValue("clFontSize", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("clFontSize", Value)
        End Set
    End Property
    Public Property clFontStyle() As String
        Get
            Return Key.GetValue("clFontStyle", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("clFontStyle", Value)
        End Set
    End Property
    Public Property numAlerts() As String
        Get
            Return Key.GetValue("numAlerts", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("numAlerts", Value)
        End Set
    End Property
    Public Property opacityLevel() As String
        Get
            Return Key.GetValue("opacityLevel", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("opacityLevel", Value)
        End Set
    End Property
    ''' <summary>
    ''' These four flags default to False when absent, while the rm*, stayOnTop, autoDelete,
    ''' showIntaskBar, useSound* and saveLocation flags below default to True.
    ''' </summary>
    Public Property exitClick() As Boolean
        Get
            Return Key.GetValue("exitClick", False)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("exitClick", Value)
        End Set
    End Property
    Public Property showSysForm() As Boolean
        Get
            Return Key.GetValue("showSysForm", False)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("showSysForm", Value)
        End Set
    End Property
    Public Property showExitForm() As Boolean
        Get
            Return Key.GetValue("showExitForm", False)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("showExitForm", Value)
        End Set
    End Property
    Public Property showDelForm() As Boolean
        Get
            Return Key.GetValue("showDelForm", False)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("showDelForm", Value)
        End Set
    End Property
    Public Property rmAudio() As Boolean
        Get
            Return Key.GetValue("rmAudio", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("rmAudio", Value)
        End Set
    End Property
    Public Property rmVisual() As Boolean
        Get
            Return Key.GetValue("rmVisual", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("rmVisual", Value)
        End Set
    End Property
    Public Property rmEmail() As Boolean
        Get
            Return Key.GetValue("rmEmail", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("rmEmail", Value)
        End Set
    End Property
    Public Property stayOnTop() As Boolean
        Get
            Return Key.GetValue("stayOnTop", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("stayOnTop", Value)
        End Set
    End Property
    Public Property autoDelete() As Boolean
        Get
            Return Key.GetValue("autoDelete", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("autoDelete", Value)
        End Set
    End Property
    Public Property numSounds() As String
        Get
            ' Declared as String but with a Boolean default, so an unset value comes back as the
            ' text "True" rather than a number. The same holds for rmNum1 to rmNum3, rmTime1 to
            ' rmTime3 and dcSpeed.
            Return Key.GetValue("numSounds", True)
        End Get
        Set(ByVal Value As String)
            Key.SetValue("numSounds", Value)
        End Set
    End Property
    Public Property rmNum1() As String
        Get
            Return Key.GetValue("rmNum1", True)
        End Get
        Set(ByVal Value As String)
            Key.SetValue("rmNum1", Value)
        End Set
    End Property
    Public Property rmNum2() As String
        Get
            Return Key.GetValue("rmNum2", True)
        End Get
        Set(ByVal Value As String)
            Key.SetValue("rmNum2", Value)
        End Set
    End Property
    Public Property rmNum3() As String
        Get
            Return Key.GetValue("rmNum3", True)
        End Get
        Set(ByVal Value As String)
            Key.SetValue("rmNum3", Value)
        End Set
    End Property
    Public Property rmTime1() As String
        Get
            Return Key.GetValue("rmTime1", True)
        End Get
        Set(ByVal Value As String)
            Key.SetValue("rmTime1", Value)
        End Set
    End Property
    Public Property rmTime2() As String
        Get
            Return Key.GetValue("rmTime2", True)
        End Get
        Set(ByVal Value As String)
            Key.SetValue("rmTime2", Value)
        End Set
    End Property
    Public Property rmTime3() As String
        Get
            Return Key.GetValue("rmTime3", True)
        End Get
        Set(ByVal Value As String)
            Key.SetValue("rmTime3", Value)
        End Set
    End Property
    Public Property dcSpeed() As String
        Get
            Return Key.GetValue("dcSpeed", True)
        End Get
        Set(ByVal Value As String)
            Key.SetValue("dcSpeed", Value)
        End Set
    End Property
    Public Property showIntaskBar() As Boolean
        Get
            Return Key.GetValue("showIntaskBar", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("showIntaskBar", Value)
        End Set
    End Property
    Public Property useSound0() As Boolean
        Get
            Return Key.GetValue("useSound0", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("useSound0", Value)
        End Set
    End Property
    Public Property useSound1() As Boolean
        Get
            Return Key.GetValue("useSound1", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("useSound1", Value)
        End Set
    End Property
    Public Property useSound2() As Boolean
        Get
            Return Key.GetValue("useSound2", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("useSound2", Value)
        End Set
    End Property
    Public Property useSound3() As Boolean
        Get
            Return Key.GetValue("useSound3", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("useSound3", Value)
        End Set
    End Property
    Public Property useSound4() As Boolean
        Get
            Return Key.GetValue("useSound4", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("useSound4", Value)
        End Set
    End Property
    Public Property useSound5() As Boolean
        Get
            Return Key.GetValue("useSound5", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("useSound5", Value)
        End Set
    End Property
    Public Property remFont() As String
        Get
            Return Key.GetValue("remFont", "")
        End Get
        Set(ByVal Value As String)
            Key.SetValue("remFont", Value)
        End Set
    End Property
    Public Property remFontSize() As String
        Get
            ' A missing value converts the Integer default to the text "8"; remFontStyle and
            ' detailsHidden give "0" the same way.
            Return Key.GetValue("remFontSize", 8)
        End Get

        Set(ByVal Value As String)
            Key.SetValue("remFontSize", Value)
        End Set
    End Property
    Public Property remFontStyle() As String
        Get
            Return Key.GetValue("remFontStyle", 0)
        End Get

        Set(ByVal Value As String)
            Key.SetValue("remFontStyle", Value)
        End Set
    End Property
    Public Property detailsHidden() As String
        Get
            Return Key.GetValue("detailsHidden", 0)
        End Get

        Set(ByVal Value As String)
            Key.SetValue("detailsHidden", Value)
        End Set
    End Property
    Public Property repeatLength() As Short
        Get
            ' SetValue writes a Short as text because only Int32 maps to a DWORD, so 5 is stored
            ' as "5" and converted back to Short 5 here. The missing-value default 0 narrows to 0,
            ' and a stored text outside the Short range would raise OverflowException on
            ' conversion.
            Return Key.GetValue("repeatLength", 0)
        End Get

        Set(ByVal Value As Short)
            ' Setting a value stores it at once; there is no separate save step, so each
            ' assignment is a registry write.
            Key.SetValue("repeatLength", Value)
        End Set
    End Property
    Public Property saveLocation() As Boolean
        Get
            ' Defaults to True, so a fresh profile behaves as if saving were switched on until the
            ' user turns it off.
            Return Key.GetValue("saveLocation", True)
        End Get
        Set(ByVal Value As Boolean)
            Key.SetValue("saveLocation", Value)
        End Set
    End Property
    Public Sub New()
        MyBase.New()
        ' Unlike regDataAll there is no read-only fallback, since a user can normally write their
        ' own hive. A failure here propagates out of the constructor.
        Key = Registry.CurrentUser.OpenSubKey(RegistryPath, True)
        If Key Is Nothing Then
            ' Runs on the first start for a user. Every getter then returns its default until a
            ' setter writes the value.
            Key = Registry.CurrentUser.CreateSubKey(RegistryPath)
        End If
    End Sub
End Class
