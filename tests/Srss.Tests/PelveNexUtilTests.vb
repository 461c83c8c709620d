Imports System.IO
Imports System.Threading
Imports PelveNex.Util
Imports Xunit

''' <summary>
''' Messages, settings, file types and threads of the PelveNex helper library.
''' </summary>
Public Class PelveNexUtilTests

    <Fact>
    Public Sub MessageLookupThrowsBeforeInitalize()
        ' Each run gets a new application domain, so state from any earlier Initalize call cannot
        ' leak into this check.
        TestDb.InNewDomain(AddressOf ThrowsBeforeInitalize)
    End Sub

    Private Shared Sub ThrowsBeforeInitalize()
        ' With no Initalize call in this domain, both a single message lookup and the language
        ' list throw XmlMessageUtilException.
        Assert.Throws(Of PelveNex.Model.ExceptionModel.XmlMessageUtilException)(Function() XmlMessageUtil.GetMessageAsAid("Any"))
        Assert.Throws(Of PelveNex.Model.ExceptionModel.XmlMessageUtilException)(Function() XmlMessageUtil.GetLanguages())
    End Sub

    <Fact>
    Public Sub CultureLabelsFallBackToMessageXmlAndFillPlaceholders()
        ' A new GUID-named temp folder per run keeps message files left by earlier runs from being
        ' read.
        Dim folder = Path.Combine(Path.GetTempPath(), "srss-lang-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' The default file defines Both, Empty and Only; Only exists here alone and uses the
        ' placeholders {1} and {2}.
        File.WriteAllText(Path.Combine(folder, "Message.xml"),
            "<Root><Items><Item id='Both'><Label>default</Label></Item><Item id='Empty'><Label>default empty</Label></Item>" &
            "<Item id='Only'><Label>{1} of {2}</Label></Item></Items></Root>")
        ' The culture file overrides Both, gives Empty an empty label and has no Only item.
        File.WriteAllText(Path.Combine(folder, "Message.fr.xml"),
            "<Root><Items><Item id='Both'><Label>culture</Label></Item><Item id='Empty'><Label></Label></Item></Items></Root>")
        ' The folder path is passed as the domain's data and read back through TestDb.Data.
        TestDb.InNewDomain(AddressOf CultureLookups, folder)
    End Sub

    Private Shared Sub CultureLookups()
        XmlMessageUtil.Initalize(CStr(TestDb.Data), "fr")
        ' With culture "fr", the file name is built as Message.fr.xml.
        Assert.Equal("Message.fr.xml", XmlMessageUtil.GetXmlFileName())
        Assert.Equal("culture", XmlMessageUtil.GetMessageAsAid("Both"))
        ' An empty label in the culture file falls back to the default file's text instead of
        ' returning an empty string.
        Assert.Equal("default empty", XmlMessageUtil.GetMessageAsAid("Empty"))
        ' Placeholders count from 1: {1} takes "3" and {2} takes "5", so the default label "{1} of
        ' {2}" becomes "3 of 5".
        Assert.Equal("3 of 5", XmlMessageUtil.GetMessageAsAid("Only", {"3", "5"}))
        ' An id found in neither file gives an empty string, not an exception.
        Assert.Equal(String.Empty, XmlMessageUtil.GetMessageAsAid("Missing"))
    End Sub

    ''' <summary>
    ''' The program's own Language folder: the language choice lists en and ja, and the ids of
    ''' AppResource find their texts.
    ''' </summary>
    <Fact>
    Public Sub ShippedLanguageFilesAreListedAndRead()
        TestDb.InNewDomain(AddressOf ShippedLanguages)
    End Sub

    Private Shared Sub ShippedLanguages()
        ' The Language folder is looked up beside the test binaries and opened with culture "en".
        XmlMessageUtil.Initalize(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Language"), "en")
        Dim languages = XmlMessageUtil.GetLanguages().Values
        ' The labels are sorted before comparing, so the dictionary's order does not matter.
        Assert.Equal({"en", "ja"}, languages.Select(Function(l) l.Label).OrderBy(Function(l) l))
        Assert.Equal(2, languages.Select(Function(l) l.Id).Distinct().Count())
        ' A second GetLanguages call must give the same ids in the same order.
        Assert.Equal(languages.Select(Function(l) l.Id), XmlMessageUtil.GetLanguages().Values.Select(Function(l) l.Id))
        ' The resource id's text takes the single argument "2" in its placeholder.
        Assert.Equal("2 new items", XmlMessageUtil.GetMessageAsAid(Srss.My.Resources.AppResource.StartUpLogicNewItemCount, "2"))
    End Sub

    <Fact>
    Public Sub SettingIsSavedAndReadBack()
        ' A random value, so a value saved by an earlier run cannot make the read pass.
        Dim value = Guid.NewGuid().ToString()
        ' Each step runs in its own domain, so SettingUtil's shared instance is rebuilt and the
        ' read must come from the saved file.
        TestDb.InNewDomain(AddressOf SaveSetting, value)
        TestDb.InNewDomain(AddressOf ReadSetting, value)
        TestDb.InNewDomain(AddressOf ReadAgainAfterAFailedRead, value)
    End Sub

    Private Shared Sub SaveSetting()
        Dim util = SettingUtil(Of SampleSetting).GetInstance()
        util.Setting.Name = CStr(TestDb.Data)
        util.SaveSetting()
    End Sub

    Private Shared Sub ReadSetting()
        Assert.Equal(CStr(TestDb.Data), SettingUtil(Of SampleSetting).GetInstance().Setting.Name)
    End Sub

    ''' <summary>
    ''' A half-written file fails the first read; once it is whole again, the next call reads it.
    ''' </summary>
    Private Shared Sub ReadAgainAfterAFailedRead()
        Dim product = New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(GetType(XmlMessageUtil).Assembly)
        ' This is the file the save above is expected to write, under local application data, the
        ' assembly's company and product names, then Setting.
        Dim file = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), product.CompanyName, product.ProductName, "Setting", "data.xml")
        Dim whole = IO.File.ReadAllText(file)
        ' Integer division keeps the first half, e.g. 101 characters become 50, which leaves XML
        ' that cannot be parsed.
        IO.File.WriteAllText(file, whole.Substring(0, whole.Length \ 2))
        ' The failed read must leave no cached instance, because ReadSetting below calls
        ' GetInstance again in this same domain.
        Assert.Throws(Of InvalidOperationException)(Function() SettingUtil(Of SampleSetting).GetInstance())
        IO.File.WriteAllText(file, whole)
        ReadSetting()
    End Sub

    <Fact>
    Public Sub FileTypeIsRegisteredCheckedAndRemoved()
        Dim product = New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(GetType(XmlMessageUtil).Assembly)
        ' Six hex characters from a GUID make a throwaway extension, so no existing registration
        ' is touched.
        Dim extension = ".srsstest" & Guid.NewGuid().ToString("N").Substring(0, 6)
        RegistryUtil.RegistExtention(extension, "Srss.exe", "Srss test", product)
        Assert.True(RegistryUtil.ExistExtention(extension))
        Assert.True(RegistryUtil.ExistFileType(product))
        ' The extension and the file type are removed in separate calls, and both checks must be
        ' false afterwards.
        RegistryUtil.RemoveExtention(extension, product)
        RegistryUtil.RemoveFileType(product)
        Assert.False(RegistryUtil.ExistExtention(extension))
        Assert.False(RegistryUtil.ExistFileType(product))
    End Sub

    <Fact>
    Public Sub WaitThreadCompletionWaitsForEveryThread()
        Dim gate As New ManualResetEventSlim(False)
        ' This thread ends at once, so only the gated thread can hold the wait open.
        Dim done = New Thread(Sub() Return)
        Dim running = New Thread(Sub() gate.Wait())
        done.Start()
        running.Start()
        Dim wait = ThreadUtil.WaitThreadCompletion(New List(Of Thread) From {done, running})
        ' After 300 ms the wait is still open even though one thread has ended, which shows it
        ' waits for all of them.
        Assert.False(wait.Wait(300))
        gate.Set()
        ' Once the gate opens, the blocked thread ends and the wait must finish within five
        ' seconds.
        Assert.True(wait.Wait(5000))
    End Sub
End Class

''' <summary>
''' A plain type with one property for SettingUtil to save and read back.
''' </summary>
Public Class SampleSetting
    Public Property Name As String
End Class
