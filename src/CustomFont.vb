' Loads a font embedded as resource bytes into a private font collection on first use and hands
' out new Font objects of its first family at any size and style.
Module CustomFont

    Private _pfc As Drawing.Text.PrivateFontCollection = Nothing

    Public ReadOnly Property GetInstance(ByVal Size As Single, ByVal style As System.Drawing.FontStyle) As System.Drawing.Font
        Get
            If _pfc Is Nothing Then
                LoadFont()
            End If

            Return New Drawing.Font(_pfc.Families(0), Size, style)

        End Get
    End Property

    Private Sub LoadFont()
        Try

            _pfc = New Drawing.Text.PrivateFontCollection

            ' The bytes are copied to unmanaged memory for AddMemoryFont, which stays allocated as
            ' long as the collection may draw with the font; since _pfc is created first, a failed
            ' load is not retried.
            Dim pointerFont As IntPtr = System.Runtime.InteropServices.Marshal.AllocCoTaskMem(My.Resources.TypeType___TT_Backwards_Sans_Bold.Length)
            System.Runtime.InteropServices.Marshal.Copy(My.Resources.TypeType___TT_Backwards_Sans_Bold, 0, pointerFont, My.Resources.TypeType___TT_Backwards_Sans_Bold.Length)
            _pfc.AddMemoryFont(pointerFont, My.Resources.TypeType___TT_Backwards_Sans_Bold.Length)

        Catch ex As Exception
            'do nothing
        End Try

    End Sub
End Module
