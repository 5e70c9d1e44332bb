' Stand-in for the members of the VB6 compatibility library that form1.vb calls;
' only its reference assembly is served here, and Mono has no implementation of it.
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class FixedLengthString
        Private ReadOnly length As Integer
        Private text As String

        Public Sub New(ByVal length As Integer)
            Me.length = length
            Value = ""
        End Sub

        Public Property Value As String
            Get
                Return text
            End Get
            Set(ByVal value As String)
                text = Left(value & Space(length), length)
            End Set
        End Property
    End Class

    Public Module Support

        ' Only the VB6 date pattern tokens that the form passes: mmmm, dd, yyyy, AM/PM, h:mm.
        Public Function Format(ByVal Expression As Object, ByVal Style As String) As String
            Return CDate(Expression).ToString(Style.Replace("mmmm", "MMMM").Replace("AM/PM", "tt"))
        End Function

        Public Sub SetItemString(ByVal list As ListBox, ByVal index As Integer, ByVal item As String)
            If index = list.Items.Count Then
                list.Items.Add(item)
            Else
                list.Items(index) = item
            End If
        End Sub

    End Module

End Namespace
