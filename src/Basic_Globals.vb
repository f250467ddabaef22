Module Basic_Globals
    ' False in the full programmer. The BASIC edition of the program has it True, which hides the
    ' tuning, terminal and upgrade menus and locks the frequency boxes.
    Public LiteProg As Boolean = False

    ' Folder that frmMain_Load creates and the print writers put print.txt in.
    Public AppPath As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ZalmeRo")
    ' The last file chosen in an open or save dialog.
    Public FileName As String = ""
    ' The print file the print writers made last.
    Public MyFileName As String = ""
End Module
