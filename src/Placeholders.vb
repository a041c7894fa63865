'--- TEMPORARY: signatures only, so the project compiles while the real code is written.
'--- Each owner deletes his part when the real member lands; this file is removed before the end.
'--- forms (issue 6): owner "forms"
Public Class frmPersonality
    Inherits System.Windows.Forms.Form
End Class
Public Class frmReadOnlyHidden
    Inherits System.Windows.Forms.Form
End Class
