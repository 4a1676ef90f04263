Friend NotInheritable Class TextViewForm

    Private m_options As New My.MySettings
    Private Shared changelog As TextViewForm
    Private Shared DefInstanceBlocked As Boolean

    Public Sub New()
        MyBase.New()
        If changelog Is Nothing Then
            If DefInstanceBlocked Then
                changelog = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        changelog = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Function GetInstance() As TextViewForm
        If changelog Is Nothing OrElse changelog.IsDisposed Then
            ' Blocking makes the constructor take this new form as the shared instance without the
            ' entry-point check. A closed, disposed form is replaced the same way.
            DefInstanceBlocked = True
            changelog = New TextViewForm
            DefInstanceBlocked = False
        End If
        GetInstance = changelog
    End Function

    Public Shared Sub SetInstance(ByVal Value As TextViewForm)
        changelog = Value
    End Sub

End Class
