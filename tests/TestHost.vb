Imports System.Collections.Generic

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets a working folder of its own, filled with the default settings files beside the exe
''' and the Jw_cad stand-in's jwc_temp.txt; Jw_cad's settings go into the registry store as the
''' stand-in puts them, before anything reads it.
''' </summary>
Public MustInherit Class TestHost
    Protected ReadOnly Messages As New List(Of String)
    Protected Answer As DialogResult = DialogResult.None

    Shared Sub New()
        Dim store = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".mono/registry/CurrentUser/software/jw_cad/jw_win")
        Directory.CreateDirectory(store)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "values.xml"), Path.Combine(store, "values.xml"), True)
    End Sub

    Protected Sub New()
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        For Each name In {"surabudan.dat", "surabudan2.dat", "jwc_temp.txt"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name), name)
        Next
    End Sub

    ''' <summary>
    ''' Opens the main form and hands it to the job, on a thread of its own: under Mono,
    ''' Application.Exit ends every later message loop of the thread that calls it. A message box is
    ''' recorded in Messages and answered by its button named as Answer, or closed.
    ''' </summary>
    Friend Sub Run(ByVal job As Action(Of Global.Project1.surabudan1))
        Dim failure As Exception = Nothing
        Dim ui As New Threading.Thread(
            Sub()
                Dim closer As New Timer With {.Interval = 100}
                AddHandler closer.Tick, AddressOf CloseMessageBox
                closer.Start()
                Try
                    Dim frm = Global.Project1.My.Forms.surabudan1
                    frm.Show()
                    job(frm)
                    If Not frm.IsDisposed Then frm.Dispose()
                Catch ex As Exception
                    failure = ex
                End Try
                closer.Dispose()
            End Sub)
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub CloseMessageBox(ByVal sender As Object, ByVal e As EventArgs)
        For Each box As Form In Application.OpenForms
            If box.GetType().Name = "MessageBoxForm" Then
                Messages.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                Dim button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = Answer.ToString())
                If button Is Nothing Then box.Close() Else button.PerformClick()
                Exit For
            End If
        Next
    End Sub

    Protected Shared Function Drawn() As String
        Return File.ReadAllText("temp.txt")
    End Function
End Class
