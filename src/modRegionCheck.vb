' Turns an integer bit mask into eight yes/no answers, one per region, where a cleared bit means
' the region is allowed. Callers set Mask, and every RegionNAllowed property reads that same
' stored value.
Option Explicit On
Option Strict On

Module modRegionCheck

    Public Class RegionCheck
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Defaults to 0, so a new instance reports every region as allowed until Mask is set.
        ''' </summary>
        Private iRegionMask As Integer

        ''' <summary>
        ''' Stored as given with no range check; only the low eight bits affect any result, so 256
        ''' behaves like 0.
        ''' </summary>
        Public Property Mask() As Integer
            Get
                Return iRegionMask
            End Get
            Set(ByVal value As Integer)
                iRegionMask = value
            End Set
        End Property

        Public ReadOnly Property Region1Allowed() As Boolean
            Get
                ' A set bit means disallowed: with Mask 5 (bits 1 and 4), Region1 and Region3
                ' return False and the rest return True.
                Return ((iRegionMask And 1) = 0)
            End Get
        End Property

        Public ReadOnly Property Region2Allowed() As Boolean
            Get
                Return ((iRegionMask And 2) = 0)
            End Get
        End Property

        Public ReadOnly Property Region3Allowed() As Boolean
            Get
                Return ((iRegionMask And 4) = 0)
            End Get
        End Property

        Public ReadOnly Property Region4Allowed() As Boolean
            Get
                Return ((iRegionMask And 8) = 0)
            End Get
        End Property

        Public ReadOnly Property Region5Allowed() As Boolean
            Get
                Return ((iRegionMask And 16) = 0)
            End Get
        End Property

        Public ReadOnly Property Region6Allowed() As Boolean
            Get
                Return ((iRegionMask And 32) = 0)
            End Get
        End Property

        Public ReadOnly Property Region7Allowed() As Boolean
            Get
                Return ((iRegionMask And 64) = 0)
            End Get
        End Property

        Public ReadOnly Property Region8Allowed() As Boolean
            Get
                ' Bit 128 is the highest bit read; higher bits never change any property.
                Return ((iRegionMask And 128) = 0)
            End Get
        End Property
    End Class

End Module
