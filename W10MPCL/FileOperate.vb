Imports System.IO

Namespace W10MPCL
    Public Class FileOperate
        ''' <summary>
        ''' Copies the folder source, with everything in it, into the folder target, which is
        ''' created where missing: source\a.txt lands in target\&lt;name of source&gt;\a.txt. Files
        ''' already there are replaced where overwrite is set. No progress window is shown, so
        ''' silent changes nothing.
        ''' </summary>
        Public Shared Sub ShellCopy(source As String, target As String, overwrite As Boolean, silent As Boolean)
            Dim name As String = source.TrimEnd("\"c, "/"c)
            name = name.Substring(name.LastIndexOfAny({"\"c, "/"c}) + 1)
            FileIO.FileSystem.CopyDirectory(source, Path.Combine(target, name), overwrite)
        End Sub
    End Class
End Namespace
