' Declares an empty ContextMenuIcon class that has no members of its own.
Imports System.Windows
Imports System.Windows.Controls

Public Class ContextMenuIcon
End Class
