Module modLaunchHTMLHelp
    'module used to launch tutorial
    Public Const HH_DISPLAY_TOPIC As Short = &H0 'Display the topic identified by "dwData"
    Public Const HH_DISPLAY_TOC As Short = &H1   'Display a Contents for the current help file
    Public Const HH_DISPLAY_INDEX As Short = &H2 'Display the index from the compiled HTML Help file
    Public Const HH_SET_WIN_TYPE As Short = &H4  'Set the window type to the window defined in "pszFile"
    Public Const HH_GET_WIN_TYPE As Short = &H5  'Return the window information
    Public Const HH_GET_WIN_HANDLE As Short = &H6    'returns the window handle for the current help window
    Public Const HH_DISPLAY_TEXT_POPUP As Short = &HE    'Display a popup window, dwData is the element to be loaded
    Public Const HH_HELP_CONTEXT As Short = &HF  'Display the entry from the index pointed to by dwData
    Public Const HH_TP_HELP_CONTEXTMENU As Short = &H10   'Same as HH_DISPLAY_TEXT_POPUP but, used for frames based pages
    Public Const HH_TP_HELP_WM_HELP As Short = &H11  'Display the window pointed to by hWnd, displays a context sensitive help file

    ''' <summary>
    ''' The ANSI entry point, so pszFile is sent as an ANSI string. hwndCaller and dwData are 32-bit
    ''' Integers here, so values passed must fit in 32 bits.
    ''' </summary>
    Declare Function HtmlHelp Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hwndCaller As Integer, ByVal pszFile As String, _
        ByVal uCommand As Integer, ByVal dwData As Integer) As Integer
End Module
