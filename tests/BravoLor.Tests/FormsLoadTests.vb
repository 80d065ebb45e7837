' Every form and control of the program loads its resources and the files its designer and Load
' name: one test, so that its message names every form that fails.
Public Class FormsLoadTests

    ''' <summary>A resource or file error anywhere in the chain; a cast or null error only from a
    ''' designer (InitializeComponent reads the .resx).</summary>
    Private Shared Function JeNapakaVira(ByVal ex As Exception) As Boolean
        Do While ex IsNot Nothing
            If TypeOf ex Is Resources.MissingManifestResourceException OrElse TypeOf ex Is FileNotFoundException OrElse TypeOf ex Is DirectoryNotFoundException Then Return True
            If (TypeOf ex Is InvalidCastException OrElse TypeOf ex Is NullReferenceException) AndAlso CStr(ex.StackTrace).Contains("InitializeComponent") Then Return True
            ex = ex.InnerException
        Loop
        Return False
    End Function

    <Fact>
    Public Sub EveryFormAndControlLoadsWithoutAResourceOrFileError()
        TestDb.Create()
        Dim napake As New List(Of String)
        Dim ime As String = ""
        Dim zapisi = Sub(ex As Exception)
                         If JeNapakaVira(ex) Then napake.Add(ime & ": " & ex.GetBaseException().GetType().Name & " " & ex.GetBaseException().Message)
                     End Sub
        Dim prestrezi As Threading.ThreadExceptionEventHandler = Sub(s, e) zapisi(e.Exception)
        AddHandler Application.ThreadException, prestrezi
        ' Message boxes and dialogs a Load opens are closed, so that no form waits for a user.
        Dim gost As Form = Nothing
        ' The focus goes here before a form closes: a picker closes itself when its list loses it.
        Dim drugje As New Form, polje As New TextBox
        drugje.Controls.Add(polje)
        drugje.Show()
        Dim ura As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler ura.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                     If f IsNot gost AndAlso f IsNot drugje AndAlso Not f.IsDisposed Then f.Close()
                                 Next
                             End Sub
        ura.Start()
        Dim tipi = From t In GetType(BravoLor.skupni).Assembly.GetTypes()
                   Where t.IsPublic AndAlso Not t.IsAbstract AndAlso (GetType(Form).IsAssignableFrom(t) OrElse GetType(UserControl).IsAssignableFrom(t)) AndAlso t.GetConstructor(Type.EmptyTypes) IsNot Nothing
                   Order By t.Name
        Try
            For Each t As Type In tipi
                ime = t.Name
                Try
                    Dim c As Control = Activator.CreateInstance(t)
                    If TypeOf c Is Form Then
                        gost = c
                    Else
                        gost = New Form
                        gost.Controls.Add(c)
                    End If
                    gost.Show()
                    Application.DoEvents()
                Catch ex As Exception
                    zapisi(ex)
                Finally
                    Dim zapri As Form = gost
                    gost = Nothing
                    Try
                        polje.Focus()
                        Application.DoEvents()
                        For Each f As Form In Application.OpenForms.Cast(Of Form)().Concat({zapri}).ToList()
                            If f IsNot Nothing AndAlso f IsNot drugje AndAlso Not f.IsDisposed Then f.Close()
                        Next
                        Application.DoEvents()
                    Catch ex As Exception
                        zapisi(ex)
                    End Try
                End Try
            Next
        Finally
            ura.Stop()
            drugje.Close()
            RemoveHandler Application.ThreadException, prestrezi
        End Try
        Assert.True(napake.Count = 0, String.Join(vbLf, napake))
    End Sub

End Class
