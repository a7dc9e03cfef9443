' Stand-in for the Windows CE soft input panel (the handheld's on-screen keyboard), a device part
' that no package serves here. It shows no keyboard; it only keeps the Enabled value it is given.
Namespace Microsoft.WindowsCE.Forms

    Public Class InputPanel

        Private mEnabled As Boolean = False

        Public Property Enabled() As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
            End Set
        End Property

    End Class

End Namespace
