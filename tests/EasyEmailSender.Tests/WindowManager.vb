Imports System.Runtime.InteropServices

''' <summary>
''' Xvfb runs no window manager, and Mono raises a form's Activated only when the root window's
''' _NET_ACTIVE_WINDOW names it, as a window manager sets it for each window it maps. This does the
''' same for each form that has just become visible.
''' </summary>
Public Module WindowManager
    Private ReadOnly Mapped As New HashSet(Of Form)
    Private Display As IntPtr

    <DllImport("libX11.so.6")> Private Function XOpenDisplay(ByVal name As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Function XDefaultRootWindow(ByVal display As IntPtr) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Function XInternAtom(ByVal display As IntPtr, ByVal name As String, ByVal onlyIfExists As Boolean) As IntPtr
    End Function
    <DllImport("libX11.so.6")> Private Function XChangeProperty(ByVal display As IntPtr, ByVal w As IntPtr, ByVal prop As IntPtr, ByVal type As IntPtr, ByVal format As Integer, ByVal mode As Integer, ByVal data() As IntPtr, ByVal count As Integer) As Integer
    End Function
    <DllImport("libX11.so.6")> Private Function XFlush(ByVal display As IntPtr) As Integer
    End Function

    ''' <summary>Activates the forms that became visible since the last call and returns them.</summary>
    Public Function ActivateNewForms() As List(Of Form)
        Dim visible = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
        Dim fresh = visible.Where(Function(f) Not Mapped.Contains(f)).ToList()
        Mapped.Clear()
        Mapped.UnionWith(visible)
        For Each f As Form In fresh
            If Display = IntPtr.Zero Then Display = XOpenDisplay(IntPtr.Zero)
            Const XA_WINDOW As Integer = 33
            XChangeProperty(Display, XDefaultRootWindow(Display), XInternAtom(Display, "_NET_ACTIVE_WINDOW", False), New IntPtr(XA_WINDOW), 32, 0, {f.Handle}, 1)
            XFlush(Display)
        Next
        Return fresh
    End Function
End Module
