' Shows an address preview image supplied as raw bytes, exposes it to bindings through
' INotifyPropertyChanged and closes when Escape is pressed.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Automation


Public Class AddressPreview
  Implements INotifyPropertyChanged

  Private _image As Byte()

  ''' <summary>
  ''' Image is read-only, so this is the only way to change it; raising PropertyChanged for "Image"
  ''' makes bound controls reload the bytes.
  ''' </summary>
  Public Sub SetImage(image As Byte())
    _image = image
    RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Image"))
  End Sub

  Public ReadOnly Property Image As Byte()
    Get
      Return _image
    End Get
  End Property


  Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

  Private Sub AddressPreview_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
    Try
      Dim iconUri = New Uri("pack://application:,,,/Telvolia.Printer.Wpf;component/Images/program_logo_cc_sizes.ico")
      Using s = Application.GetResourceStream(iconUri).Stream
        Icon = System.Windows.Media.Imaging.BitmapFrame.Create(s,
                                                               System.Windows.Media.Imaging.
                                                               BitmapCreateOptions.
                                                               IgnoreColorProfile,
                                                               System.Windows.Media.Imaging.BitmapCacheOption.OnLoad)
        s.Dispose()
      End Using
    Catch ex As Exception
      ' An icon that cannot be loaded is ignored, and the window keeps its default icon.
      Return
    End Try
  End Sub

  ''' <summary>
  ''' Escape closes the window directly without setting a dialog result.
  ''' </summary>
  Private Sub Window_KeyDown(sender As Object, e As Input.KeyEventArgs)
    If e.Key = Windows.Input.Key.Escape Then
      Me.Close()
    End If
  End Sub
End Class
