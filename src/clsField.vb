' Holds the formatting settings for one field: a name, a maximum length, fill options, flags for
' removing characters, a single character replacement, split settings, and a default marker. The
' class only stores these values. Nothing here applies them to text, so any behaviour comes from
' whatever code reads the properties. Every field can be set through a constructor or through its
' matching read/write property, and none of these checks its input.
Option Strict On
Option Explicit On

Public Class clsField


#Region "Private Section"
    ''' <summary>
    ''' The initial values below are what an object built with either one-argument constructor
    ''' keeps, so such an object starts with an empty name and every option flag off.
    ''' </summary>
    Private m_strName As String = ""
    Private m_intMaxLength As Integer = 0

    Private m_blnFill As Boolean = False
    Private m_intFillLength As Integer = 0
    ''' <summary>
    ''' Fill, replacement and split characters are kept as Int16 character codes, not Char values.
    ''' Code that reads them must convert them with something like ChrW before comparing them with
    ''' text.
    ''' </summary>
    Private m_charFillChar As Int16 = 32
    ''' <summary>
    ''' The default fill direction of -1 is stored unchanged. No other direction value is checked or
    ''' treated differently here.
    ''' </summary>
    Private m_intFillDirection As Integer = -1

    Private m_blnRemoveDashes As Boolean = False
    Private m_blnRemoveSpaces As Boolean = False
    Private m_blnRemoveLeadingZeros As Boolean = False
    Private m_blnRemoveChars As Boolean = False

    Private m_blnReplace As Boolean = False
    Private m_charOld As Int16 = 32
    Private m_charNew As Int16 = 32

    ''' <summary>
    ''' The split flag and its delimiter and format string are stored independently, so the
    ''' delimiter and format keep their initial values even when splitting is off.
    ''' </summary>
    Private m_blnIsSplit As Boolean = False
    Private m_charSplitDelimeter As Int16 = 45
    ''' <summary>
    ''' This format string is kept as an opaque value and is never parsed in this class.
    ''' </summary>
    Private m_strFormatsBetweenSplits As String = "<9>"

    Private m_blnIsDefault As Boolean = False
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Sets only the default marker and leaves the name empty. With Option Strict On, a Boolean
    ''' argument chooses this overload and a String chooses the next one.
    ''' </summary>
    Public Sub New(ByVal blnIsDefault As Boolean)
        m_blnIsDefault = blnIsDefault
    End Sub

    Public Sub New(ByVal strName As String)
        m_strName = strName
    End Sub

    ''' <summary>
    ''' The arguments are matched by position, and several neighbouring ones share a type (Boolean,
    ''' Int16). Swapping two of them still compiles but stores the values in the wrong settings.
    ''' </summary>
    Public Sub New(ByVal strName As String, ByVal intMaxlength As Integer, ByVal blnFill As Boolean, _
        ByVal intFillLength As Integer, ByVal charFillChar As Int16, ByVal intFillDirection As Integer, _
        ByVal blnRemoveDashes As Boolean, ByVal blnRemoveSpaces As Boolean, _
        ByVal blnRemoveLeadingZeros As Boolean, ByVal blnRemoveChars As Boolean, _
        ByVal blnReplace As Boolean, ByVal charOld As Int16, ByVal charNew As Int16, _
        ByVal blnIsSplit As Boolean, ByVal charSplitDelimeter As Int16, _
        ByVal strFormatsBetweenSplits As String, ByVal blnIsDefault As Boolean)
        ' Each argument is copied straight into its field. A Nothing string is stored as Nothing,
        ' not as the empty string the field would otherwise start with.
        m_strName = strName
        m_intMaxLength = intMaxlength

        m_blnFill = blnFill
        m_intFillLength = intFillLength
        m_charFillChar = charFillChar
        m_intFillDirection = intFillDirection

        m_blnRemoveDashes = blnRemoveDashes
        m_blnRemoveSpaces = blnRemoveSpaces
        m_blnRemoveLeadingZeros = blnRemoveLeadingZeros
        m_blnRemoveChars = blnRemoveChars

        m_blnReplace = blnReplace
        m_charOld = charOld
        m_charNew = charNew

        m_blnIsSplit = blnIsSplit
        m_charSplitDelimeter = charSplitDelimeter
        m_strFormatsBetweenSplits = strFormatsBetweenSplits

        m_blnIsDefault = blnIsDefault
    End Sub
#End Region

#Region "Properties"
    Public Property Name() As String
        Get
            ' Assigning to the property name inside Get is how this getter returns the stored
            ' value.
            Name = m_strName
        End Get

        Set(ByVal Value As String)
            m_strName = Value
        End Set
    End Property

    Public Property IsFill() As Boolean
        Get
            IsFill = m_blnFill
        End Get

        Set(ByVal Value As Boolean)
            m_blnFill = Value
        End Set
    End Property

    Public Property MaxLength() As Integer
        Get
            MaxLength = m_intMaxLength
        End Get

        Set(ByVal Value As Integer)
            ' Any Integer is accepted, including zero or a negative number, and the fill length is
            ' not changed to match.
            m_intMaxLength = Value
        End Set
    End Property

    Public Property FillLength() As Integer
        Get
            FillLength = m_intFillLength
        End Get

        Set(ByVal Value As Integer)
            m_intFillLength = Value
        End Set
    End Property

    Public Property FillChar() As Int16
        Get
            FillChar = m_charFillChar
        End Get

        Set(ByVal Value As Int16)
            m_charFillChar = Value
        End Set
    End Property

    Public Property FillDirection() As Integer
        Get
            FillDirection = m_intFillDirection
        End Get

        Set(ByVal Value As Integer)
            m_intFillDirection = Value
        End Set
    End Property

    Public Property IsRemoveDashes() As Boolean
        Get
            IsRemoveDashes = m_blnRemoveDashes
        End Get

        Set(ByVal Value As Boolean)
            m_blnRemoveDashes = Value
        End Set
    End Property

    Public Property IsRemoveSpaces() As Boolean
        Get
            IsRemoveSpaces = m_blnRemoveSpaces
        End Get

        Set(ByVal Value As Boolean)
            m_blnRemoveSpaces = Value
        End Set
    End Property

    Public Property IsRemoveLeadingZeros() As Boolean
        Get
            IsRemoveLeadingZeros = m_blnRemoveLeadingZeros
        End Get

        Set(ByVal Value As Boolean)
            m_blnRemoveLeadingZeros = Value
        End Set
    End Property

    Public Property IsRemoveChars() As Boolean
        Get
            IsRemoveChars = m_blnRemoveChars
        End Get

        Set(ByVal Value As Boolean)
            m_blnRemoveChars = Value
        End Set
    End Property

    Public Property IsReplace() As Boolean
        Get
            IsReplace = m_blnReplace
        End Get

        Set(ByVal Value As Boolean)
            m_blnReplace = Value
        End Set
    End Property

    Public Property OldChar() As Int16
        Get
            OldChar = m_charOld
        End Get

        Set(ByVal Value As Int16)
            m_charOld = Value
        End Set
    End Property

    Public Property NewChar() As Int16
        Get
            NewChar = m_charNew
        End Get

        Set(ByVal Value As Int16)
            m_charNew = Value
        End Set
    End Property

    Public Property IsSplit() As Boolean
        Get
            IsSplit = m_blnIsSplit
        End Get

        Set(ByVal Value As Boolean)
            m_blnIsSplit = Value
        End Set
    End Property

    Public Property SplitDelimeter() As Int16
        Get
            SplitDelimeter = m_charSplitDelimeter
        End Get

        Set(ByVal Value As Int16)
            ' Any Int16 code is accepted as the delimiter. Nothing stops it from matching the
            ' fill, old or new character codes.
            m_charSplitDelimeter = Value
        End Set
    End Property

    Public Property FormatsBetweenSplits() As String
        Get
            FormatsBetweenSplits = m_strFormatsBetweenSplits
        End Get

        Set(ByVal Value As String)
            m_strFormatsBetweenSplits = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing this flag has no effect on the other settings. It is only stored for callers to
    ''' read.
    ''' </summary>
    Public Property IsDefault() As Boolean
        Get
            IsDefault = m_blnIsDefault
        End Get

        Set(ByVal Value As Boolean)
            m_blnIsDefault = Value
        End Set
    End Property

#End Region

End Class
