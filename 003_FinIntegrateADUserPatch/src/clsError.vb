Imports System.Windows
Imports System.Resources
Imports System.Reflection
Public Class clsError
    ' This class provides reusage of very common error messages. It uses the resource file.
    ' Error messages are identified by their specific error key.

    Class resourcesError

        ' A resource manager is defined
        Private Shared gResourcesManager As ResourceManager

        ' The resource manager is instantiated from the executing assembly, whose name leads the
        ' name of its Resources, so each program and library that links this file finds its own
        Public Shared Sub InitializeResources()
            Dim fAssembly As Assembly
            fAssembly = Assembly.GetExecutingAssembly
            gResourcesManager = New ResourceManager(fAssembly.GetName().Name & ".Resources", fAssembly)
            gResourcesManager.IgnoreCase = True
        End Sub

        ' Implements function to return a desired string
        Public Shared Function GetString(ByVal key As String) As String
            Try
                Dim text As String = gResourcesManager.GetString(key)
                ' Comparing a String to Nothing with = is also true for "", so an empty resource
                ' value falls back to the placeholder too.
                If text = Nothing Then
                    Throw New Exception()
                End If
                Return text
            Catch
                ' A missing key, or a lookup before InitializeResources has run, shows "[?:key]"
                ' instead of throwing.
                Return String.Format("[?:{0}]", key)
            End Try
        End Function

    End Class


    Private clsresourcesError As resourcesError

    ''' <summary>
    ''' Each new instance reloads the shared manager used by every caller.
    ''' </summary>
    Public Sub New()
        ' initialize the resources
        clsresourcesError = New resourcesError()
        resourcesError.InitializeResources()
    End Sub

    Public Sub gf_ErrorHandler(ByVal inExeption As Exception, Optional ByVal bDisplayMessage As Boolean = False)

        Forms.MessageBox.Show("Location :" & inExeption.StackTrace & vbCrLf & "Description :" & inExeption.Message, Forms.Application.ProductName & " " & Forms.Application.ProductVersion, Forms.MessageBoxButtons.OK, _
                Forms.MessageBoxIcon.Error)

    End Sub

    ''' <summary>
    ''' With the default True, errorKey is shown as literal text; pass False to look it up as a
    ''' resource key.
    ''' </summary>
    Public Function gf_ErrorHandler(ByVal errorKey As String, ByVal msgboxButton As System.Windows.Forms.MessageBoxButtons, ByVal msgBoxIncon As MessageBoxIcon, Optional ByVal blnLiteralText As Boolean = True) As System.Windows.Forms.DialogResult
        If blnLiteralText Then
            Return Forms.MessageBox.Show(errorKey, Forms.Application.ProductName & " " & Forms.Application.ProductVersion, msgboxButton, msgBoxIncon)
        Else
            Return Forms.MessageBox.Show(resourcesError.GetString(errorKey), Forms.Application.ProductName & " " & Forms.Application.ProductVersion, msgboxButton, msgBoxIncon)
        End If
    End Function
End Class
