' Stand-in for DevExpress.XtraSplashScreen and DevExpress.XtraWaitForm (commercial, not available
' here): the wait form shown, without a modal loop, while the program works.

Imports System.ComponentModel
Imports DevExpress.XtraEditors

Namespace XtraWaitForm

    Public Class WaitForm
        Inherits XtraForm

        Public Sub New()
            FormBorderStyle = FormBorderStyle.None
            StartPosition = FormStartPosition.CenterScreen
            ShowInTaskbar = False
            TopMost = True
        End Sub
    End Class

End Namespace

Namespace XtraSplashScreen

    Public Class SplashScreenManager
        Inherits Component

        Private ReadOnly TipoModulo As Type
        Private Modulo As Form

        Public Property ClosingDelay As Integer

        Public Sub New(ByVal ParentForm As Form, ByVal SplashFormType As Type, ByVal UseFadeIn As Boolean, ByVal UseFadeOut As Boolean)
            TipoModulo = SplashFormType
        End Sub

        ''' <summary>
        ''' The form shows on the calling thread here, unlike DevExpress, which runs it on a thread
        ''' of its own.
        ''' </summary>
        Public Sub ShowWaitForm()
            If TipoModulo Is Nothing OrElse Modulo IsNot Nothing Then Exit Sub
            Modulo = CType(Activator.CreateInstance(TipoModulo), Form)
            Modulo.Show()
            Modulo.Refresh()
        End Sub

        Public Sub CloseWaitForm()
            If Modulo Is Nothing Then Exit Sub
            Modulo.Close()
            Modulo.Dispose()
            Modulo = Nothing
        End Sub
    End Class

End Namespace
