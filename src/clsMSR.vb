' Stores eleven independent on/off options for other code to read; it has no logic of its own.
' Each option lives in a private field and is exposed through a read/write property of the
' matching name. The four constructors assign different subsets of the fields. Any field a
' constructor leaves unassigned keeps the Boolean default of False, so the chosen constructor
' decides more than just the arguments passed.
Option Explicit On
Option Strict On
Public Class clsMSR
    ''' <summary>
    ''' Each field backs exactly one property below, and no member reads one field to decide
    ''' another.
    ''' </summary>
    Private m_blnTrack1 As Boolean
    Private m_blnTrack2 As Boolean
    Private m_blnTrack3 As Boolean
    Private m_blnIsAddCR As Boolean
    Private m_blnIsRemoveLeadSen As Boolean
    Private m_blnIsRemoveEndSen As Boolean
    Private m_blnIsReadCardNumOnly As Boolean
    Private m_blnIsRemoveBIN As Boolean
    Private m_blnIsAddSTX As Boolean
    Private m_blnIsAddETX As Boolean
    Private m_blnIsMsgSingle As Boolean

    ''' <summary>
    ''' Sets every option from eleven positional Booleans in field order, so swapping two arguments
    ''' silently swaps two options with no error.
    ''' </summary>
    Sub New(ByVal track1 As Boolean, ByVal track2 As Boolean, ByVal track3 As Boolean, ByVal IsAddCr As Boolean, ByVal IsRemoveLeadSen As Boolean, ByVal IsRemoveEndSen As Boolean, ByVal IsReadCardNumOnly As Boolean, ByVal IsRemoveBIN As Boolean, ByVal IsAddSTX As Boolean, ByVal IsAddETX As Boolean, ByVal IsMsgSingle As Boolean)
        m_blnTrack1 = track1
        m_blnTrack2 = track2
        m_blnTrack3 = track3
        m_blnIsAddCR = IsAddCr
        m_blnIsRemoveLeadSen = IsRemoveLeadSen
        m_blnIsRemoveEndSen = IsRemoveEndSen
        m_blnIsReadCardNumOnly = IsReadCardNumOnly
        m_blnIsRemoveBIN = IsRemoveBIN
        m_blnIsAddSTX = IsAddSTX
        m_blnIsAddETX = IsAddETX
        m_blnIsMsgSingle = IsMsgSingle
    End Sub

    ''' <summary>
    ''' Sets only the three track flags; all eight other options stay False, including IsAddCR and
    ''' IsRemoveBIN, which the parameterless constructor turns on.
    ''' </summary>
    Sub New(ByVal track1 As Boolean, ByVal track2 As Boolean, ByVal track3 As Boolean)
        m_blnTrack1 = track1
        m_blnTrack2 = track2
        m_blnTrack3 = track3
    End Sub
    ''' <summary>
    ''' Sets five options; the three track flags and IsAddSTX, IsAddETX and IsMsgSingle are left
    ''' False.
    ''' </summary>
    Sub New(ByVal IsAddCr As Boolean, ByVal IsRemoveLeadSen As Boolean, ByVal IsRemoveEndSen As Boolean, ByVal IsReadCardNumOnly As Boolean, ByVal IsRemoveBIN As Boolean)
        m_blnIsAddCR = IsAddCr
        m_blnIsRemoveLeadSen = IsRemoveLeadSen
        m_blnIsRemoveEndSen = IsRemoveEndSen
        m_blnIsReadCardNumOnly = IsReadCardNumOnly
        m_blnIsRemoveBIN = IsRemoveBIN
    End Sub
    ''' <summary>
    ''' Turns on the track flags and most options but never assigns IsAddSTX, IsAddETX or
    ''' IsMsgSingle. For example, New clsMSR() gives IsAddCR = True but IsAddSTX = False and
    ''' IsReadCardNumOnly = False.
    ''' </summary>
    Sub New()
        m_blnTrack1 = True
        m_blnTrack2 = True
        m_blnTrack3 = True
        m_blnIsAddCR = True
        m_blnIsRemoveLeadSen = True
        m_blnIsRemoveEndSen = True
        m_blnIsReadCardNumOnly = False
        m_blnIsRemoveBIN = True

    End Sub

    ''' <summary>
    ''' Properties store and return the value with no validation and no side effects, so setting one
    ''' never changes another.
    ''' </summary>
    Property IsTrack1() As Boolean
        Get
            Return m_blnTrack1
        End Get
        Set(ByVal value As Boolean)
            m_blnTrack1 = value
        End Set
    End Property

    Property IsTrack2() As Boolean
        Get
            Return m_blnTrack2
        End Get
        Set(ByVal value As Boolean)
            m_blnTrack2 = value
        End Set
    End Property

    Property IsTrack3() As Boolean
        Get
            Return m_blnTrack3
        End Get
        Set(ByVal value As Boolean)
            m_blnTrack3 = value
        End Set
    End Property

    Property IsAddCR() As Boolean
        Get
            Return m_blnIsAddCR
        End Get
        Set(ByVal value As Boolean)
            m_blnIsAddCR = value
        End Set
    End Property

    Property IsRemoveLeadSen() As Boolean
        Get
            Return m_blnIsRemoveLeadSen
        End Get
        Set(ByVal value As Boolean)
            m_blnIsRemoveLeadSen = value
        End Set
    End Property

    Property IsRemoveEndSen() As Boolean
        Get
            Return m_blnIsRemoveEndSen
        End Get
        Set(ByVal value As Boolean)
            m_blnIsRemoveEndSen = value
        End Set
    End Property

    Property IsReadCardNumOnly() As Boolean
        Get
            Return m_blnIsReadCardNumOnly
        End Get
        Set(ByVal value As Boolean)
            m_blnIsReadCardNumOnly = value
        End Set
    End Property

    Property IsRemoveBIN() As Boolean
        Get
            Return m_blnIsRemoveBIN
        End Get
        Set(ByVal value As Boolean)
            m_blnIsRemoveBIN = value
        End Set
    End Property

    Property IsAddSTX() As Boolean
        Get
            Return m_blnIsAddSTX
        End Get
        Set(ByVal value As Boolean)
            m_blnIsAddSTX = value
        End Set
    End Property

    Property IsAddETX() As Boolean
        Get
            Return m_blnIsAddETX
        End Get
        Set(ByVal value As Boolean)
            m_blnIsAddETX = value
        End Set
    End Property

    Property IsMsgSingle() As Boolean
        Get
            Return m_blnIsMsgSingle
        End Get
        Set(ByVal value As Boolean)
            m_blnIsMsgSingle = value
        End Set
    End Property

End Class
