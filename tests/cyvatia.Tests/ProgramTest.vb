' Tests share forms and one data folder, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The tests' exe does nothing when run; it is run once to become the entry assembly.</summary>
Module Program
    Sub Main()
    End Sub
End Module

''' <summary>
''' Base class of tests that run the program's code. Each test starts on a clean data folder,
''' App_Path() = /usr/share/cyvatia/cyvatia/, holding a copy of what the program ships beside
''' its exe (V4.xml, User.xml, NewV3/V3.mdb) where the build made them.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Sub New()
        ' The runner loads the tests in an AppDomain without an entry assembly; running this exe
        ' there makes it one, and its company and product name the program's data folder.
        If Reflection.Assembly.GetEntryAssembly() Is Nothing Then AppDomain.CurrentDomain.ExecuteAssembly(GetType(ProgramTest).Assembly.Location)
        Dim data As String = cyvatia.App_Path().TrimEnd("\"c)
        If Directory.Exists(data) Then Directory.Delete(data, True)
        Directory.CreateDirectory(data)
        For Each f As String In {"V4.xml", "User.xml", "NewV3/V3.mdb"}
            Dim shipped As String = Path.Combine(cyvatia.AppExe_Path(), f)
            If File.Exists(shipped) Then File.Copy(shipped, Path.Combine(data, Path.GetFileName(f)))
        Next
        ' The opener's log starts empty too, so a test reads only what it opened.
        Dim log As String = Environment.GetEnvironmentVariable("CYVATIA_OPENED_LOG")
        If File.Exists(log) Then File.Delete(log)
    End Sub

    ''' <summary>Forms a test leaves open are disposed here: left to the finalizer, a form fails there.</summary>
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>The text of the PDF printer's (CUPS-PDF's, in ~/PDF of the user) first page holding marker.</summary>
    Protected Shared Function PrintedText(ByVal marker As String) As String
        Dim dir As String = Path.Combine(File.ReadAllLines("/etc/passwd").First(Function(l) l.StartsWith(Environment.UserName & ":")).Split(":"c)(5), "PDF")
        For i As Integer = 1 To 120
            For Each pdf As String In If(Directory.Exists(dir), Directory.GetFiles(dir, "*.pdf"), {})
                Shell("pdftotext """ & pdf & """ """ & pdf & ".txt""", AppWinStyle.Hide, True)
                Dim text As String = If(File.Exists(pdf & ".txt"), File.ReadAllText(pdf & ".txt"), "")
                File.Delete(pdf & ".txt")
                If text.Contains(marker) Then Return text
            Next
            Threading.Thread.Sleep(500)
        Next
        Return ""
    End Function

    ''' <summary>Accepts page setup, then prints from the preview's own Print button, as a user does.</summary>
    Protected Shared Sub PrintFromPreview(ByVal modal As Modal)
        modal.OnForm("System.Windows.Forms.CommonDialog+DialogForm", Sub(f) f.DialogResult = DialogResult.OK)
        modal.OnForm(Of PrintPreviewDialog)(Sub(f)
                                                 Dim bar As ToolBar = f.Controls.OfType(Of ToolBar)().First()
                                                 Dim print As ToolBarButton = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) b.ToolTipText = "Print")
                                                 GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(print)})
                                                 f.Close()
                                             End Sub)
    End Sub

End Class
