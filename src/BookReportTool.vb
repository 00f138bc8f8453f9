''' <summary>
''' OriginalValue holds the raw cell value; StringValue holds the text to print.
''' </summary>
Public Class FormatColumnEventArgs
    Inherits EventArgs

    Private m_OriginalValue As Object
    Private m_StringValue As String

    Public Property OriginalValue() As Object
        Get
            OriginalValue = m_OriginalValue
        End Get
        Set(ByVal Value As Object)
            m_OriginalValue = Value
        End Set
    End Property

    Public Property StringValue() As String
        Get
            StringValue = m_StringValue
        End Get
        Set(ByVal Value As String)
            m_StringValue = Value
        End Set
    End Property
End Class

Public Class ColumnInformation
    Public Event FormatColumn(ByVal sender As Object, ByRef e As FormatColumnEventArgs)

    Public Function GetString(ByVal Value As Object) As Object
        Dim e As New FormatColumnEventArgs()
        e.OriginalValue = Value
        ' Database nulls print as "<NULL>". Any other value goes through CStr, which throws
        ' InvalidCastException for a type it cannot convert.
        If Not IsDBNull(Value) Then
            e.StringValue = CStr(Value)
        Else
            e.StringValue = "<NULL>"
        End If
        ' Handlers receive e ByRef, so they may change StringValue or swap in a new object; the
        ' printed text is whatever e holds after the last handler.
        RaiseEvent FormatColumn(Me, e)
        Return e.StringValue
    End Function

    ''' <summary>
    ''' HeaderFont, HeaderText and DetailFont are not set here and stay Nothing until assigned.
    ''' </summary>
    Sub New(ByVal Field As String, ByVal Width As Single, ByVal Alignment As StringAlignment)
        m_Field = Field
        m_Width = Width
        m_Alignment = Alignment
    End Sub

    Private m_Field As String
    Public Property Field() As String
        Get
            Field = m_Field
        End Get
        Set(ByVal Value As String)
            m_Field = Value
        End Set
    End Property

    Private m_Width As Single
    Public Property Width() As Single
        Get
            Width = m_Width
        End Get
        Set(ByVal Value As Single)
            m_Width = Value
        End Set
    End Property

    Private m_Alignment As StringAlignment
    Public Property Alignment() As StringAlignment
        Get
            Alignment = m_Alignment
        End Get
        Set(ByVal Value As StringAlignment)
            m_Alignment = Value
        End Set
    End Property

    Private m_HeaderFont As Font
    Public Property HeaderFont() As Font
        Get
            HeaderFont = m_HeaderFont
        End Get
        Set(ByVal Value As Font)
            m_HeaderFont = Value
        End Set
    End Property

    Private m_HeaderText As String
    Public Property HeaderText() As String
        Get
            HeaderText = m_HeaderText
        End Get
        Set(ByVal Value As String)
            m_HeaderText = Value
        End Set
    End Property

    Private m_DetailFont As Font
    Public Property DetailFont() As Font
        Get
            DetailFont = m_DetailFont
        End Get
        Set(ByVal Value As Font)
            m_DetailFont = Value
        End Set
    End Property

End Class
