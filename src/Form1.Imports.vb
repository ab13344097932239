Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.Timers
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports System.Threading
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

End Class
