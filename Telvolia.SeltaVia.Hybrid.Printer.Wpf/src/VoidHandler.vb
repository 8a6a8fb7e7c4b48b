''' <summary>
''' A parameterless Sub to hand to Dispatcher.BeginInvoke.
''' </summary>
Public Delegate Sub VoidHandler()
