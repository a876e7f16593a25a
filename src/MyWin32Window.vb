''' <summary>
''' Generic implementation of System.Windows.Forms.IWin32Window, which is used to set an owner Win32 window
''' on a dialog.
''' </summary>
''' <remarks>
''' Used when you want to show a Form or Dialog created in .Net modally with a specific owner Win32 window.
''' </remarks>
''' <example>
''' Here, MyForm is used to show a Form with a specific Win32 form as owner
''' <code>
'''   Dim myForm = New MyForm()
'''   MyForm.ShowDialog(New MyWin32Window(hwnd))
''' </code>
'''   
''' This can also be done with this method
''' <code>
'''  Form.showDialog(new MyWin32Window(hwnd))
''' </code>
''' </example>
Public Class MyWin32Window
    Implements System.Windows.Forms.IWin32Window

    ''' <summary>
    ''' Stored as given and never validated; this class does not own or close the window.
    ''' </summary>
    Dim mHwnd As System.IntPtr

    ''' <summary>
    ''' Create a <code>MyWin32Window</code> from a Win32 window
    ''' </summary>
    ''' <param name="hwnd"></param>
    Public Sub New(ByVal hwnd As System.IntPtr)
        ' Zero is accepted here, giving a dialog with no owner window.
        mHwnd = hwnd
    End Sub

    ''' <summary>
    ''' Handle of the Win32 window
    ''' </summary>
    ReadOnly Property Handle() As System.IntPtr Implements System.Windows.Forms.IWin32Window.Handle
        Get
            Return mHwnd
        End Get
    End Property
End Class
