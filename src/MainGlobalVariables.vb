''' <summary>
''' Values handed from the main window to its dialogs.
''' </summary>
Module MainGlobalVariables
    ''' <summary>
    ''' Version text of the printer library, written before the About dialog opens.
    ''' </summary>
    Public DLLversion As String = ""
End Module
