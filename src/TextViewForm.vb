''' <summary>
''' Keeps one shared default TextViewForm. The constructor makes itself the default when GetInstance
''' is creating it (DefInstanceBlocked is True) or when its type declares the assembly's entry
''' point; any exception from that check is ignored. GetInstance builds a new default when there is
''' none or the old one is disposed. SetInstance replaces it directly.
''' </summary>
Friend NotInheritable Class TextViewForm

    Private Shared defaultInstance As TextViewForm
    Private Shared DefInstanceBlocked As Boolean

    Public Sub New()
        MyBase.New()
        If defaultInstance Is Nothing Then
            If DefInstanceBlocked Then
                defaultInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        defaultInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    Public Shared Function GetInstance() As TextViewForm
        If defaultInstance Is Nothing OrElse defaultInstance.IsDisposed Then
            DefInstanceBlocked = True
            defaultInstance = New TextViewForm
            DefInstanceBlocked = False
        End If
        GetInstance = defaultInstance
    End Function

    Public Shared Sub SetInstance(ByVal Value As TextViewForm)
        defaultInstance = Value
    End Sub

End Class
