Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when called from the finalizer; other managed objects may already be
        ' finalized then, so the container is only touched on an explicit Dispose.
        If disposing Then
            ' components can be Nothing, so it is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths so the form still releases its own resources when
        ' disposing is False.
        MyBase.Dispose(disposing)
    End Sub

#End Region


End Class
