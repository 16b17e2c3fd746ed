' Stand-in for the Dotnetrix tab control library, which cannot be had here: the standard
' Windows Forms tab control under the name the designer uses.
Namespace Dotnetrix.Controls

    Public Class TabControl
        Inherits System.Windows.Forms.TabControl
    End Class

End Namespace
