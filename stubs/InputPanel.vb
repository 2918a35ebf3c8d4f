' Stand-in for the Pocket PC's soft keyboard (InputPanel of the .NET Compact Framework), a device
' part that no package serves. It holds Enabled and nothing else; a desktop has no soft keyboard.
Namespace Global.Microsoft.WindowsCE.Forms

    Public Class InputPanel
        Public Property Enabled As Boolean
    End Class

End Namespace
