' Stand-in for Excel automation: the one Office enumeration that the program passes to
' Shapes.AddPicture. No Office and no COM on these machines; see Excel.vb.
Namespace Global.Microsoft.Office.Core

    ''' <summary>Office's three-state flag. The program only passes msoCTrue (link and embed the picture).</summary>
    Public Enum MsoTriState
        msoCTrue = 1
    End Enum

End Namespace
