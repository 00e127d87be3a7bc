Public Class clsHelpTopicLookup
    'Links an item name to a help html file when requested.
    Public Item As String = ""
    ''' <summary>
    ''' This is the same fallback page that findHelpTopic returns when no item matches.
    ''' </summary>
    Public HelpTopic As String = "ht9999NoHelp.htm"
End Class
