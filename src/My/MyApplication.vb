' Hooks application start-up so the splash screen stays visible for at least 3000 milliseconds
' before normal initialization continues.
Namespace My
    
    Partial Friend Class MyApplication
        Protected Overrides Function OnInitialize(commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            MinimumSplashScreenDisplayTime = 3000  ' set the value here in milliseconds
            Return MyBase.OnInitialize(commandLineArgs)
        End Function
    End Class
End Namespace
