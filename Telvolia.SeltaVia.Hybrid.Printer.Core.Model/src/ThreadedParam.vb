' Bundles a print channel, a settings object and a source file path into a data-contract
' parameter, and derives a display file name from the path.
Imports Telvolia.SeltaVia.Hybrid.Printer.Core.Definitions
Imports System.Xml.Serialization
Imports System.Runtime.Serialization

<DataContract>
Public Class ThreadedParam

    ''' <summary>
    ''' Assigning Nothing to an enum property gives its zero value.
    ''' </summary>
    <DataMember>
    Public Property Channel As PrintModeEnum = Nothing
    <DataMember>
    Public Property Settings As Settings = New Settings("BriefManager")
    <DataMember>
    Public Property SourceFile As String = String.Empty

    Public ReadOnly Property Filename As String
        Get
            ' Placeholder text returned when no usable path is set.
            Dim result = "<keine Datei>"
            If Not String.IsNullOrWhiteSpace(SourceFile) Then
                ' For example, C:\in\brief.pdf yields brief.pdf. Creating a FileInfo does not
                ' require the file to exist.
                result = New IO.FileInfo(SourceFile).Name
            End If
            Return result
        End Get
    End Property

End Class
