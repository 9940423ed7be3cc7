Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' Stand-in for the VB6 compatibility library's fixed-length string, which can't be had here:
    ''' Value always holds exactly the length given to New, cut or padded with spaces.
    ''' </summary>
    Public Class FixedLengthString

        Private ReadOnly length As Integer
        Private text As String

        Public Sub New(ByVal length As Integer)
            Me.length = length
            Value = String.Empty
        End Sub

        Public Property Value() As String
            Get
                Return text
            End Get
            Set(ByVal value As String)
                text = Left(value & Space(length), length)
            End Set
        End Property

    End Class

End Namespace
