''' <summary>
''' Shown by My.Application while CourseList loads; CourseList's Load closes it.
''' </summary>
Public NotInheritable Class SplashScreen1

End Class
