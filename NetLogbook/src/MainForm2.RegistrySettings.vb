' Copies user preferences stored through the Visual Basic GetSetting registry store into the
' shared Settings object, then saves them. The partial MainForm2 class gets one method, which does
' the copy only while Settings.NewUpdate is False. Every key lives under one decoded application
' name. Most keys share one decoded section, while the book and picture entries use a second
' section. A value reaches Settings only when its stored string is non-empty, so absent keys keep
' whatever Settings already held before the call.
Imports SettingsAccess

Partial Public NotInheritable Class MainForm2
    Inherits Form

    ''' <summary>
    ''' Takes no input and returns nothing. Its whole effect is on the shared Settings object, whose
    ''' existing values act as defaults for any key the registry lacks.
    ''' </summary>
    Private Sub LoadSettingsFromRegistry()
        ' The NewUpdate flag gates the whole import. When it is True, nothing is read and
        ' Settings.Save is not called, so the stored settings stay untouched.
        If Not Settings.NewUpdate Then
            ' GetSetting returns the supplied default String.Empty when the key is missing, so the
            ' test skips absent keys. Each key is read twice, once to test and once to assign, and
            ' the same pattern repeats on every line below. Adding a setting therefore means
            ' adding one more line with its own decoded key.
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720393), String.Empty) <> String.Empty Then Settings.fill = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720393), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720128), String.Empty) <> String.Empty Then Settings.et0 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720128), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720102), String.Empty) <> String.Empty Then Settings.et1 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720102), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720108), String.Empty) <> String.Empty Then Settings.et2 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720108), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720082), String.Empty) <> String.Empty Then Settings.et3 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720082), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720072), String.Empty) <> String.Empty Then Settings.et4 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720072), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720078), String.Empty) <> String.Empty Then Settings.et12 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720078), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720049), String.Empty) <> String.Empty Then Settings.et5 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720049), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720039), String.Empty) <> String.Empty Then Settings.et6 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720039), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286645669), String.Empty) <> String.Empty Then Settings.app = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286645669), String.Empty)
            ' The stored text is converted with CInt and passed to Color.FromArgb as a packed
            ' 32-bit ARGB value, so the alpha byte is kept: for example, -16777216 yields opaque
            ' black. Text that CInt cannot convert raises an exception here, which ends the method
            ' before Settings.Save runs.
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720045), String.Empty) <> String.Empty Then Settings.RowC1 = Color.FromArgb(CInt(GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720045), String.Empty)))
            ' Uses the same conversion as the first row color. The two colors are read
            ' independently, so one can be replaced while the other keeps its current value.
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720017), String.Empty) <> String.Empty Then Settings.RowC2 = Color.FromArgb(CInt(GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720017), String.Empty)))
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720005), String.Empty) <> String.Empty Then Settings.LogBookStyle = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720005), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720244), String.Empty) <> String.Empty Then Settings.dec = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720244), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720250), String.Empty) <> String.Empty Then Settings.ExpiryWarn = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720250), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720236), String.Empty) <> String.Empty Then Settings.et7 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720236), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720210), String.Empty) <> String.Empty Then Settings.et8 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720210), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720200), String.Empty) <> String.Empty Then Settings.et9 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720200), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720206), String.Empty) <> String.Empty Then Settings.et10 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720206), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720177), String.Empty) <> String.Empty Then Settings.et11 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720177), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720168), String.Empty) <> String.Empty Then Settings.et13 = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720168), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720171), String.Empty) <> String.Empty Then Settings.NightMode = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720171), String.Empty)
            ' Val reads only the leading numeric part of the text and yields 0 when there is none,
            ' so "3x" becomes 3 and "abc" becomes 0. CInt then rounds halves to even, turning
            ' "2.5" into 2. Unlike the color lines, non-numeric text here does not throw.
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720155), String.Empty) <> String.Empty Then Settings.SearchType = CInt(Val(GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720411), StackGuard.DecodeString(-1286720155), String.Empty)))
            ' From here the second argument switches to a different decoded section. These two
            ' entries are looked up apart from the ones above, under the same application name.
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720140), StackGuard.DecodeString(-1286718843), String.Empty) <> String.Empty Then Settings.Book = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720140), StackGuard.DecodeString(-1286718843), String.Empty)
            If GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720140), StackGuard.DecodeString(-1286718818), String.Empty) <> String.Empty Then Settings.PicFileName = GetSetting(StackGuard.DecodeString(-1286720425), StackGuard.DecodeString(-1286720140), StackGuard.DecodeString(-1286718818), String.Empty)
            ' Saving happens once, after all assignments, so the values copied above persist
            ' together. It sits inside the NewUpdate check and therefore runs only when the import
            ' ran.
            Settings.Save()
        End If
    End Sub

End Class
