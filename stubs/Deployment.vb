' Stand-in for ClickOnce, which is not to be had under Mono: Mono's Visual Basic runtime has no
' My.Application.Deployment and its System.Deployment no ApplicationDeployment. This member
' answers as ClickOnce does for a program that it did not install: it throws.
Namespace My

    Partial Friend Class MyApplication
        Public Shadows ReadOnly Property Deployment As Object
            Get
                Throw New InvalidOperationException("Die Anwendung wurde nicht mit ClickOnce bereitgestellt.")
            End Get
        End Property
    End Class
End Namespace
