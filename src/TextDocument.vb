' Holds the content of a printable text document by extending PrintDocument with four string
' arrays: header lines, summary lines, column labels and body text. It also keeps a page number
' and four integer offsets. The constructor fills the arrays, and every property reads or writes
' its backing field with no checks. No printing or paging logic appears here, so the stored values
' mean only what other code that reads them makes of them.
Imports System.Drawing.Printing

Public Class TextDocument
    Inherits PrintDocument

    Private m_header() As String
    Private m_summary() As String
    Private m_columnLabel() As String
    Private m_Text() As String
    ''' <summary>
    ''' The page number and the four offsets are not set by the constructor, so they start at zero
    ''' until a caller assigns them.
    ''' </summary>
    Private m_PageNumber As Integer
    Private m_headerOffset As Integer
    Private m_summaryOffset As Integer
    Private m_columnLabelOffset As Integer
    Private m_textOffset As Integer

    ''' <summary>
    ''' Arrays are stored by reference, not copied, so later edits to the caller's arrays show up
    ''' here. Nothing arrives as Nothing unless the caller passes it.
    ''' </summary>
    Public Sub New(ByVal hdr() As String, ByVal smmry() As String, ByVal clmnLbl() As String, ByVal txt() As String)
        header = hdr
        summary = smmry
        columnLabel = clmnLbl
        Text = txt
    End Sub

    Public Property header() As String()
        Get
            Return m_header
        End Get
        Set(ByVal value() As String)
            m_header = value
        End Set
    End Property

    Public Property columnLabel() As String()
        Get
            Return m_columnLabel
        End Get
        Set(ByVal value() As String)
            m_columnLabel = value
        End Set
    End Property

    Public Property summary() As String()
        Get
            Return m_summary
        End Get
        Set(ByVal value() As String)
            m_summary = value
        End Set
    End Property

    Public Property Text() As String()
        Get
            Return m_Text
        End Get
        Set(ByVal value() As String)
            m_Text = value
        End Set
    End Property

    ''' <summary>
    ''' No member of this class changes the page number, so any code that steps through pages must
    ''' set it.
    ''' </summary>
    Public Property PageNumber() As Integer
        Get
            Return m_PageNumber
        End Get
        Set(ByVal value As Integer)
            m_PageNumber = value
        End Set
    End Property

    Public Property headerOffset() As Integer
        Get
            Return m_headerOffset
        End Get
        Set(ByVal value As Integer)
            m_headerOffset = value
        End Set
    End Property

    Public Property summaryOffset() As Integer
        Get
            Return m_summaryOffset
        End Get
        Set(ByVal value As Integer)
            m_summaryOffset = value
        End Set
    End Property

    Public Property columnLabelOffset() As Integer
        Get
            Return m_columnLabelOffset
        End Get
        Set(ByVal value As Integer)
            m_columnLabelOffset = value
        End Set
    End Property

    Public Property textOffset() As Integer
        Get
            Return m_textOffset
        End Get
        Set(ByVal value As Integer)
            m_textOffset = value
        End Set
    End Property

End Class
