''' <summary>
''' Build details; revision, commit_date, build_date and local_mod_flag appear in the About box.
''' </summary>
Module version
    Public revision As String = "466"
    Public commit_date As String = "2014/03/18 15:14:57"
    Public build_date As String = "2014/03/31 16:56:29"
    Public local_mod_flag As String = "Unchanged "
End Module
