' Keeps two per-user settings, the interface language and the price-list code, in an INI file
' inside a subfolder of the roaming application-data folder. It also converts strings between the
' form shown in the current culture and the form written into SQL text. The getters pass a default
' to IniGet and lower-case the result. The setters create the folder first and swallow any error.
' The numeric helpers swap the culture's decimal separator with "." and drop group separators,
' while the text helpers double single quotes on the way in and trim trailing blanks on the way
' out.
Imports System.Globalization
Imports Valvano.EcSystem

Namespace Modules
    Public Module modUtils

        Public Function IniGetLanguage() As String

            ' The default is the two-letter code of the current UI culture, or "it" when that is the
            ' invariant culture (no language); the stored or default value is always lower-cased.
            Dim uiLanguage As String = CultureInfo.CurrentUICulture.TwoLetterISOLanguageName
            If uiLanguage = CultureInfo.InvariantCulture.TwoLetterISOLanguageName Then uiLanguage = "it"
            ' AddSlash is applied twice so that both the folder and the file name get a separator.
            ' Each getter and setter builds this same path, so changing one without the others
            ' would make them read and write different files.
            Return IniGet(AddSlash(AddSlash(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)) & "GARREREL") & "SBTermostrisce.ini", "Options", "Language", uiLanguage).ToLower

        End Function

        Public Sub IniSetLanguage(vstrLanguage As String)

            Try
                ' The folder is created before IniSet because the INI path lies inside it. Any
                ' exception here is caught and ignored, so the caller gets no signal that the
                ' value was not stored.
                Dim iniFolderPath As String = AddSlash(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)) & "GARREREL"
                If IO.Directory.Exists(iniFolderPath) = False Then
                    IO.Directory.CreateDirectory(iniFolderPath)
                End If
                ' Lower-casing on write matches the lower-cased value the getter returns.
                IniSet(AddSlash(iniFolderPath) & "SBTermostrisce.ini", "Options", "Language", vstrLanguage.ToLower)
            Catch ex As Exception

            End Try

        End Sub

        Public Function IniGetListino() As String

            ' Unlike the language, the price-list default is the fixed "it" and is not taken from
            ' the culture.
            Return IniGet(AddSlash(AddSlash(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)) & "GARREREL") & "SBTermostrisce.ini", "Options", "Listino", "it").ToLower

        End Function

        Public Sub IniSetListino(vstrListino As String)

            Try
                Dim iniFolderPath As String = AddSlash(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)) & "GARREREL"
                If IO.Directory.Exists(iniFolderPath) = False Then
                    IO.Directory.CreateDirectory(iniFolderPath)
                End If
                IniSet(AddSlash(iniFolderPath) & "SBTermostrisce.ini", "Options", "Listino", vstrListino.ToLower)
            Catch ex As Exception

            End Try

        End Sub

        Public Function StripNull(ByVal srcText As String) As String

            ' Removes every NUL character. A Nothing input throws here, whereas the SQL helpers
            ' below return "" for Nothing.
            Return srcText.Replace(Chr(0), "")

        End Function

        Public Function Text2SQL(ByVal srcText As String) As String

            Text2SQL = ""
            If srcText Is Nothing = False Then
                ' Doubling single quotes lets the text sit inside a '...' SQL literal, so
                ' "l'acqua" becomes "l''acqua". Nothing gives "".
                Text2SQL = srcText.Replace("'", "''")
            End If

        End Function

        Public Function TrimText2SQL(ByVal srcText As String) As String

            ' Trim runs after escaping and removes leading and trailing spaces only.
            TrimText2SQL = Trim(Text2SQL(srcText))

        End Function

        Public Function Float2SQL(ByVal srcText As String) As String
            Dim LocNFI As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            Dim strNumberDecimalSeparator As String = LocNFI.NumberDecimalSeparator
            Dim strNumberGroupSeparator As String = LocNFI.NumberGroupSeparator

            Float2SQL = ""
            If srcText Is Nothing = False Then
                ' The group separator is removed before the decimal separator is replaced, and the
                ' order matters. With "," as decimal and "." as group, "1.234,5" becomes "1234,5"
                ' and then "1234.5". In the reverse order it would become "1.234.5" and then
                ' "12345".
                Float2SQL = srcText.Replace(strNumberGroupSeparator, "")
                Float2SQL = Float2SQL.Replace(strNumberDecimalSeparator, ".")
            End If

        End Function

        Public Function Float2SQL(ByVal srcText As String, ByVal Precision As Integer) As String
            Dim LocNFI As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            Dim strNumberDecimalSeparator As String = LocNFI.NumberDecimalSeparator
            Dim strNumberGroupSeparator As String = LocNFI.NumberGroupSeparator
            Dim dblValue As Double

            Float2SQL = ""
            If srcText Is Nothing = False Then

                If Precision >= 0 Then
                    Try
                        ' The text is parsed in the current culture and re-formatted with F and
                        ' Precision, so "3,14159" with precision 2 becomes "3,14". If parsing
                        ' fails, the original text goes on unchanged, and a negative precision
                        ' skips rounding.
                        dblValue = Convert.ToDouble(srcText)
                        srcText = String.Format("{0:F" & Precision.ToString & "}", dblValue)
                    Catch ex As Exception
                    End Try
                End If
                Float2SQL = srcText.Replace(strNumberGroupSeparator, "")
                Float2SQL = Float2SQL.Replace(strNumberDecimalSeparator, ".")
            End If

        End Function

        Public Function SQL2Float(ByVal srcText As String) As String
            Dim LocNFI As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            Dim strNumberDecimalSeparator As String = LocNFI.NumberDecimalSeparator
            Dim strNumberGroupSeparator As String = LocNFI.NumberGroupSeparator

            SQL2Float = ""
            If srcText Is Nothing = False Then
                ' The "§" placeholder keeps the SQL decimal point from being stripped when the
                ' culture's group separator is also ".". With "," as decimal, "1234.5" goes to
                ' "1234§5" and then "1234,5"; without the placeholder the dot would vanish, giving
                ' "12345".
                SQL2Float = srcText.Replace(".", "§")
                SQL2Float = SQL2Float.Replace(strNumberGroupSeparator, "")
                SQL2Float = SQL2Float.Replace("§", strNumberDecimalSeparator)

                ' A value starting with the separator gets a leading zero, so ".5" becomes "0,5".
                ' Only index 0 is checked, so "-.5" keeps no zero.
                If SQL2Float.IndexOf(strNumberDecimalSeparator) = 0 Then
                    SQL2Float = "0" & SQL2Float
                End If

            End If

        End Function

        Public Function SQL2Float(ByVal srcText As String, ByVal Precision As Integer) As String
            Dim LocNFI As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
            Dim strNumberDecimalSeparator As String = LocNFI.NumberDecimalSeparator
            Dim strNumberGroupSeparator As String = LocNFI.NumberGroupSeparator
            Dim dblValue As Double

            SQL2Float = ""
            If srcText Is Nothing = False Then
                SQL2Float = srcText.Replace(".", "§")
                SQL2Float = SQL2Float.Replace(strNumberGroupSeparator, "")
                SQL2Float = SQL2Float.Replace("§", strNumberDecimalSeparator)

                If SQL2Float.IndexOf(strNumberDecimalSeparator) = 0 Then
                    SQL2Float = "0" & SQL2Float
                End If
                If Precision >= 0 Then
                    Try
                        dblValue = Convert.ToDouble(SQL2Float)
                        SQL2Float = String.Format("{0:F" & Precision.ToString & "}", dblValue)
                    Catch ex As Exception
                    End Try
                End If
            End If

        End Function

        Public Function SQL2Text(ByVal srcText As String) As String

            SQL2Text = ""
            If srcText Is Nothing = False Then
                ' Only trailing space characters are removed; leading spaces and tabs stay, and
                ' TrimSQL2Text also strips leading spaces.
                SQL2Text = srcText.TrimEnd(" "c)
            End If

        End Function

        Public Function TrimSQL2Text(ByVal srcText As String) As String

            TrimSQL2Text = Trim(SQL2Text(srcText))

        End Function

    End Module

End Namespace
