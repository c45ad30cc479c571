' Stand-in for the Windows scripting host's Scripting.FileSystemObject, which this machine lacks.
' CreateObject("scripting.filesystemobject") finds this class by its ProgId in the program's folder.
' The program keeps it in fso but calls no member on it, so it has none.
<System.Runtime.InteropServices.ProgId("scripting.filesystemobject")>
Public Class FileSystemObject
End Class
