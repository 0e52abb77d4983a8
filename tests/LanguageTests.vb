Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports Basler.Utilities
Imports DECS400

' The help dialogs' data files and Tools > Change Language, in the three languages the program offers.
Public Class LanguageTests

    Private Shared ReadOnly Cultures() As String = {"en", "fr", "ru"}

    ' The link's LinkClicked, as a click on it raises it.
    Private Shared Sub ClickLink(ByVal form As Form, ByVal name As String)
        Dim link As LinkLabel = CType(form.Controls.Find(name, True)(0), LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
        Application.DoEvents()
    End Sub

    Private Shared Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ' Main windows that other tests made and disposed stay subscribed to LanguageChanged (the
    ' program disposes none while it runs): they are dropped before the language is changed.
    Private Shared Sub DropDisposedForms()
        Dim field As FieldInfo = GetType(MlRuntime.MlRuntime).GetField("LanguageChangedEvent", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim handlers As [Delegate] = CType(field.GetValue(Nothing), [Delegate])
        If handlers Is Nothing Then Return
        For Each handler As [Delegate] In handlers.GetInvocationList()
            If TypeOf handler.Target Is Control AndAlso CType(handler.Target, Control).IsDisposed Then handlers = [Delegate].Remove(handlers, handler)
        Next
        field.SetValue(Nothing, handlers)
    End Sub

    <Fact>
    Public Sub HelpDialogsShowTheirFileInEachLanguage()
        For Each name As String In {"UnitStyleInfo.rtf", "UnitStyleInfoFr.rtf", "UnitStyleInfoRu.rtf", "PssModel.wmf", "PssModelFr.png", "PssModelRu.png"}
            Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", name)), name & " is not in the output")
        Next
        Dim shipped As List(Of String) = StartTests.ShipDataFiles()
        ' The screens read their settings as they are made: the program's database, as at the start.
        Dim settings As DECSLibrary.Settings_Collection = AppObjects.AppUtils.Settings
        AppObjects.AppUtils.Settings = New DECSLibrary.Settings_Collection()
        AppObjects.AppUtils.SettingsUtils.InitSettings(SettingsDatabaseTests.Database, AppObjects.AppUtils.Settings)
        DropDisposedForms()
        Dim before As CultureInfo = SelectedLanguage.SelectedCulture
        Dim texts As New List(Of String)
        Try
            Using config As New SysConfigForm(), pss As New PssForm()
                For Each culture As String In Cultures
                    SelectedLanguage.SelectedCulture = CultureInfo.GetCultureInfo(culture)
                    ClickLink(config, "llStyleNumberInfo")
                    Using help As HelpInfo = OpenForm(Of HelpInfo)()
                        texts.Add(help.Controls.Find("txtInfo", True)(0).Text)
                    End Using
                    ClickLink(pss, "llPSSModelInfo")
                    Using model As HelpInfoWithImage = OpenForm(Of HelpInfoWithImage)()
                        Assert.NotNull(CType(model.Controls.Find("uiImageHolder", True)(0), PictureBox).Image)
                        model.Close()
                    End Using
                Next
            End Using
        Finally
            SelectedLanguage.SelectedCulture = before
            AppObjects.AppUtils.Settings = settings
            StartTests.RemoveShippedDataFiles(shipped)
        End Try
        ' Each language has its own text on the four style codes.
        Assert.Equal(3, texts.Distinct().Count())
        Assert.All(texts, Sub(text) Assert.Contains("1-C-5-U", text))
    End Sub

    <Fact>
    Public Sub ChangeLanguageTranslatesTheProgramAndTheLogicEditor()
        ' MLString of each part, as its forms call it: the program's main menu, screen button and
        ' alarm panel, a help title; the logic editor's file dialog, timer and viewer.
        Dim samples As New Dictionary(Of MethodInfo, Integer()) From {
            {GetType(MDIMainForm).Assembly.GetType("DECS400.MLString").GetMethod("ml_string"), {246, 315, 317, 1737}},
            {GetType(DECSLogic.frmPLC).Assembly.GetType("DECSLogic.MLString").GetMethod("ml_string"), {30, 26, 15}}}
        DropDisposedForms()
        Dim before As CultureInfo = SelectedLanguage.SelectedCulture
        Dim texts As New Dictionary(Of String, List(Of String))
        Try
            For Each culture As String In {"en", "fr", "ru", "en"}
                SelectedLanguage.SelectedCulture = CultureInfo.GetCultureInfo(culture)
                Dim read As New List(Of String)
                For Each sample In samples
                    For Each id As Integer In sample.Value
                        read.Add(CStr(sample.Key.Invoke(Nothing, {id, ""})))
                    Next
                Next
                If texts.ContainsKey(culture) Then
                    Assert.Equal(texts(culture), read)
                Else
                    texts.Add(culture, read)
                End If
            Next
        Finally
            SelectedLanguage.SelectedCulture = before
        End Try
        For i As Integer = 0 To texts("en").Count - 1
            Assert.NotEqual(texts("en")(i), texts("fr")(i))
            Assert.Matches("[\u0400-\u04FF]", texts("ru")(i))
        Next
    End Sub

End Class
