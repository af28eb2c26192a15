Imports Microsoft.Win32
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO

''' <summary>
''' Module members are shared by the whole process, so DECIMALSEPARATOR and the compiled regexes are
''' created once and reused by every caller.
''' </summary>
Module ExtCommonModule

#Region " Global & Local Constant Declarations "
    ''' <summary>
    ''' The caller passes a string of MAX_PATH characters as the output buffer, and the shell writes
    ''' a null-terminated ANSI path into it. A return value of 0 means success, and both
    ''' common-folder functions check for it before cutting the text at the first null.
    ''' </summary>
    Declare Function SHGetFolderPath Lib "shell32.dll" Alias "SHGetFolderPathA" (ByVal hwndOwner As IntPtr, _
        ByVal nFolder As Integer, ByVal hToken As IntPtr, _
        ByVal dwFlags As UInt32, ByVal pszPath As String) As Integer

    Private Const CSIDL_LOCAL_APPDATA As Integer = 28
    ''' <summary>
    ''' CSIDL value for the shared Common Documents folder. The common-folder functions OR it with
    ''' CSIDL_FLAG_CREATE.
    ''' </summary>
    Private Const CSIDL_COMMON_DOCUMENTS As Integer = &H2E
    ''' <summary>
    ''' When ORed into the CSIDL, SHGetFolderPath creates the folder if it does not exist yet.
    ''' </summary>
    Private Const CSIDL_FLAG_CREATE As Integer = &H8000

    ''' <summary>
    ''' Asks for the folder's current location, which reflects any redirection, rather than its
    ''' default location.
    ''' </summary>
    Private Const SHGFP_TYPE_CURRENT As UInt32 = 0
    Private Const SHGFP_TYPE_DEFAULT As UInt32 = 1

    ''' <summary>
    ''' Length of every native path buffer built here, matching the Windows path limit; a longer
    ''' result cannot be returned through these buffers.
    ''' </summary>
    Const MAX_PATH As Integer = 260


    ''' <summary>
    ''' Returns the remote network name behind a local device such as "Z:". GetUNCPath passes the
    ''' first two characters of its path and a space-filled buffer whose length goes in
    ''' cbRemoteName.
    ''' </summary>
    Declare Function WNetGetConnection Lib "mpr.dll" Alias "WNetGetConnectionA" (ByVal lpszLocalName As String, ByVal lpszRemoteName As String, ByRef cbRemoteName As Integer) As Integer
    ''' <summary>
    ''' Moves and resizes a window in one call; repaint decides whether the window is redrawn
    ''' afterwards.
    ''' </summary>
    Public Declare Function MoveWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal x As Int32, ByVal y As Int32, ByVal width As Int32, ByVal height As Int32, ByVal repaint As Boolean) As Boolean
    ''' <summary>
    ''' Looks up a top-level window by class name, title or both; IntPtr.Zero comes back when no
    ''' window matches.
    ''' </summary>
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr

    ''' <summary>
    ''' Command codes for HtmlHelp. HH_DISPLAY_TOPIC opens a topic, and HH_HELP_CONTEXT opens the
    ''' topic mapped to the numeric context id passed in dwData.
    ''' </summary>
    Public Const HH_DISPLAY_TOPIC As Long = &H0&
    Public Const HH_HELP_CONTEXT As Long = &HF
    Public Declare Function HtmlHelp Lib "hhctrl.ocx" Alias "HtmlHelpA" (ByVal hwndCaller As IntPtr, ByVal pszFile As String, ByVal uCommand As Integer, ByVal dwData As IntPtr) As IntPtr
    ''' <summary>
    ''' Tells whether a window handle still refers to an existing window, for example before reusing
    ''' a handle returned by FindWindow or HtmlHelp.
    ''' </summary>
    Public Declare Function IsWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean
#End Region

#Region " Global Variable Declarations "
    ''' <summary>
    ''' Read once, when the module is first touched, so a later culture change is not seen here.
    ''' LocalizeValue, LocalizeValueInGDTFont and DoubleParse only act when this is "," or ".".
    ''' </summary>
    Public DECIMALSEPARATOR As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

#End Region
#Region " Regular Expression Declarations "
    ''' <summary>
    ''' Matches the occurrence markers that GetOccurrences counts and strips: a 1-3 digit count
    ''' followed by X or a hyphen and a space ("2X "), a bracketed count ending in X ("(3X)"), a
    ''' count followed by PL, PLC, PLCS or PLACES with optional brackets and dots ("4 PLCS", "[6
    ''' places]"), and "n surfaces". The dashes U+2013 and U+2014 are accepted as brackets because
    ''' ConvertCharactersForP22Font turns "(" and ")" into them.
    ''' </summary>
    Public RegExAttributeOccurrences As Regex = New Regex("(\b\d{1,3}[Xx-]\s)|([{\[\(–]\d{1,3}[Xx][}\]\)—])|([{\[\(–]?\d{1,3}\s{0,4}[Pp][Ll]c?s?\.?(aces?)?\.?[}\]\)—]?)|(\d{1,3}\s?surfaces)", RegexOptions.IgnorePatternWhitespace Or RegexOptions.Compiled Or RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)

    ''' <summary>
    ''' Lists exactly the characters ConvertP22Char2Arial translates. Because of IgnoreCase, an
    ''' uppercase "W" also matches, but ConvertP22Char2Arial returns it unchanged, so only a
    ''' lowercase "w" becomes the diameter sign.
    ''' </summary>
    Public RegexIxGdt2ArialEscapes = New Regex("\u0077|\u002C|\u002F|\u007B|\u007D|\u2013|\u2014|\uE000|\uE002|\uE003|\uE004|\uE005|\uE006|\uE007|\uE008|\uE009|\uE00A|\uE00B|\uE00C|\uE00D|\uE00E|\uE00F|\uE010|\uE011", RegexOptions.IgnorePatternWhitespace Or RegexOptions.Compiled Or RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)

    ''' <summary>
    ''' Matches an optional minus followed by a plain integer ("12"), a decimal ("3.25", ".5") or a
    ''' simple fraction ("1/4"). GetStringParsedWithRegEx rewrites the "\." here to the caller's
    ''' separator before matching.
    ''' </summary>
    Public REGEXNUMERICPATTERN As String = "-?\d*(\.|/)?\d+"
    ''' <summary>
    ''' Matches a run of one or more private-use characters in U+E000 to U+E100, the range
    ''' ConvertCharactersForP22Font emits for punctuation.
    ''' </summary>
    Public REGEXFONTSPECIALCHARACTERS As String = "[\uE000-\uE100]+"

#End Region

#Region " Global & Local Function Prototype Declarations "
    ''' <summary>
    ''' GDI switch for end-user-defined character linking. Its Boolean result is what
    ''' SafelyEnableEUDC hands back, and the registry routines use it to decide whether to switch
    ''' linking on again.
    ''' </summary>
    <DllImport("gdi32.dll", CharSet:=CharSet.Unicode, CallingConvention:=CallingConvention.Winapi)> _
Private Function EnableEUDC(ByVal enable As Boolean) As Boolean
        'If enable is true, then under Vista or later, the call will create a default
        'EUDC entry in the registry as required for SBCS encodings 1250-1258, 874, 932, 949, and 950 
        'Vista and later do not copy EUDC registry information into new users like XP does. 
    End Function

#End Region

    'Effects: Maps UI value to XML format
    Public Sub LocalizeValue(ByRef value As String)

        ' value is changed in place. With a "," separator, "3.5" becomes "3,5"; with ".", "3,5"
        ' becomes "3.5". Both branches also turn the font's comma glyph U+E005 into the current
        ' separator, so text already converted for the font parses too.
        If DECIMALSEPARATOR = "," Then
            value = value.Replace(".", ",").Replace(ChrW(&HE005).ToString, ",")
        ElseIf DECIMALSEPARATOR = "." Then
            value = value.Replace(",", ".").Replace(ChrW(&HE005).ToString, ".")
        End If

    End Sub

    ''' <summary>
    ''' Reverse of LocalizeValue for font text. With a "," separator, each "." becomes U+E005, the
    ''' font's comma, so "3.5" displays as 3,5; with ".", any U+E005 is turned back into ".". Any
    ''' other separator leaves value untouched.
    ''' </summary>
    Public Sub LocalizeValueInGDTFont(ByRef value As String)

        'Effects: Maps XML value to UI format
        If DECIMALSEPARATOR = "," Then
            value = value.Replace(".", ChrW(&HE005).ToString)
        ElseIf DECIMALSEPARATOR = "." Then
            value = value.Replace(ChrW(&HE005).ToString, ".")
        End If

    End Sub

    ''' <summary>
    ''' Turns a drive-letter path into its network form: "Z:\data\a.txt", with Z: mapped to
    ''' "\\host\share", gives "\\host\share\data\a.txt". A path already starting with "\\" comes
    ''' back as is, Nothing or "" gives "", and a drive that is not a network connection gives the
    ''' input unchanged.
    ''' </summary>
    Function GetUNCPath(ByVal sFilePath As String) As String

        Dim sbuf As String
        Dim RetVal As Integer
        Dim charIndex As Integer
        Dim bufferChar As Char
        Dim charCode As Integer
        GetUNCPath = ""
        Dim bBuild As StringBuilder

        Try
            bBuild = New StringBuilder

            If Not String.IsNullOrEmpty(sFilePath) Then
                If sFilePath.StartsWith("\\") Then
                    GetUNCPath = sFilePath
                    Exit Function
                Else
                    ' Buffer of MAX_PATH spaces. Its length is passed as cbRemoteName, which caps
                    ' how long a returned remote name can be.
                    sbuf = Space(MAX_PATH)
                    GetUNCPath = ""
                    ' Only the drive part, such as "Z:", is looked up. A path shorter than two
                    ' characters makes Substring throw, which lands in the Catch, shows a message
                    ' box and returns the input.
                    RetVal = WNetGetConnection(sFilePath.Substring(0, 2), sbuf, sbuf.Length)
                    ' Both 0 and 1201 are taken as success here; any other code returns the input
                    ' path untouched.
                    If RetVal = 0 Or RetVal = 1201 Then
                        ' Success
                        sbuf = sbuf.Trim
                        ' Convert chars to string
                        For charIndex = 0 To sbuf.Length - 1
                            ' Copying stops at the first character whose code is 0, the terminator
                            ' the API writes, so anything left in the buffer after it is
                            ' discarded.
                            bufferChar = sbuf(charIndex)
                            ' Converts chars to ascii
                            charCode = Asc(bufferChar)
                            If charCode > 0 Then
                                bBuild.Append(bufferChar)
                            Else
                                Exit For
                            End If
                        Next
                        ' The remainder of the path after the drive letter and colon, leading
                        ' backslash included, is appended to the remote name.
                        bBuild.Append(sFilePath.Substring(2))
                    Else
                        'Failure
                        GetUNCPath = sFilePath
                        Exit Function
                    End If
                End If
            End If
        Catch e As Exception
            ' A failure is reported to the user and then handled like an unmapped drive, by
            ' returning the original path.
            MsgBox("Failure trying to process path: " & sFilePath, MsgBoxStyle.Critical)
            GetUNCPath = sFilePath
            Exit Function
        End Try
        GetUNCPath = bBuild.ToString
    End Function

    ''' <summary>
    ''' Same layout as GetUserAppDataFolder but under "JallaRo". The folder is only composed, not
    ''' created.
    ''' </summary>
    Function GetUserAppDataFolderTALRILIA() As String

        'Effects: Get the app directory below the current user application data
        Dim newFolder As String

        ' The second level is My.Application.Info.ProductName, so each application name gets its
        ' own folder under the vendor folder.
        newFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "JallaRo")
        newFolder = IO.Path.Combine(newFolder, My.Application.Info.ProductName)

        Return newFolder
    End Function

    ''' <summary>
    ''' Roaming ApplicationData\DrariVia\&lt;ProductName&gt;. The path is only composed, not created.
    ''' </summary>
    Function GetUserAppDataFolder() As String

        'Effects: Get the app directory below the current user application data
        Dim newFolder As String

        newFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "DrariVia")
        newFolder = IO.Path.Combine(newFolder, My.Application.Info.ProductName)

        Return newFolder
    End Function

    ''' <summary>
    ''' Copies the files of a folder first and then recurses into each subfolder, recreating the
    ''' tree under sDestination. overwrite is passed straight to File.Copy, so with False existing
    ''' files stay and only missing ones are added. Errors are swallowed at each level: a file that
    ''' fails to copy is skipped, and any other failure ends only that folder's copy.
    ''' </summary>
    Public Sub CopyDirectory(ByVal sOriginal As String, ByVal sDestination As String, ByVal overwrite As Boolean)
        ' Effects: Recursively copies original directory to destination
        ' Requires: If overwrite is true, any existing files of the same name will be overwritten. If false, no overwrite will occur and will KEEP copying files
        '           that don't already exist
        Dim fi As FileInfo
        Dim fis() As FileInfo
        Dim diOriginal As DirectoryInfo
        Dim di As DirectoryInfo
        ' A missing source copies nothing and creates no destination.
        If Directory.Exists(sOriginal) Then
            ' Source and destination are compared as exact, case-sensitive strings.
            If Not sOriginal.Equals(sDestination) Then
                Try
                    diOriginal = New DirectoryInfo(sOriginal)
                    'perform checks on existence and creating directory should go here 
                    Directory.CreateDirectory(sDestination)
                    Try
                        ' Without permission to list the files, this level returns at once, before
                        ' any subfolder is visited; the destination created above remains.
                        fis = diOriginal.GetFiles()
                    Catch exp As UnauthorizedAccessException
                        Exit Sub
                    End Try
                    ' look for files in sOriginal directory and call file copy processing 
                    For Each fi In fis
                        Try
                            ' The part of each file's path below sOriginal is appended after a
                            ' backslash, keeping the relative layout. When overwrite is False and
                            ' the file already exists, File.Copy throws, and that is ignored.
                            File.Copy(fi.FullName, sDestination & "\" & fi.FullName.Substring(sOriginal.Length), overwrite)
                        Catch e As Exception
                            ' Do nothing
                        End Try
                    Next
                    'Loop through the sub-directories in sOriginal and call the Copy procedure 
                    ' "recursion" to copy all sub-directories and associated files 
                    For Each di In diOriginal.GetDirectories()
                        ' Each subfolder is handled by its own call with its own Try, so a failure
                        ' in one branch does not stop the remaining subfolders of this level.
                        CopyDirectory(di.FullName, sDestination & "\" & di.FullName.Substring(sOriginal.Length), overwrite)
                    Next     'next subdir
                Catch e As Exception
                    'Do nothing
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Per-machine counterpart of GetUserAppDataFolderTALRILIA: CommonApplicationData plus the same
    ''' vendor folder and product name, composed only and not created.
    ''' </summary>
    Function GetCommonAppDataFolderTALRILIA() As String

        'Effects: Get the app directory below the common application data
        Dim newFolder As String

        newFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "JallaRo")
        newFolder = IO.Path.Combine(newFolder, My.Application.Info.ProductName)

        Return newFolder
    End Function

    ''' <summary>
    ''' Common Documents\DrariVia\&lt;ProductName&gt;, falling back to
    ''' CommonApplicationData\DrariVia\&lt;ProductName&gt; when the shell call fails.
    ''' </summary>
    Function GetCommonAppDataFolder() As String

        'Effects: Get the app directory below the common documents (or common application data) folder
        Dim NewFolder As String = Nothing
        ' The buffer is filled with nulls so that, after the call, InStr finds the terminator the
        ' shell writes and Left keeps only the path before it.
        Dim buffer As String = New String(ControlChars.NullChar, MAX_PATH)
        Dim ReturnValue As Integer

        ' CSIDL_FLAG_CREATE makes the shell create Common Documents if it is missing, but the
        ' subfolders added below are only composed, not created.
        ReturnValue = SHGetFolderPath(IntPtr.Zero, CSIDL_COMMON_DOCUMENTS Or CSIDL_FLAG_CREATE, IntPtr.Zero, SHGFP_TYPE_CURRENT, buffer)
        If ReturnValue = 0 Then ' Success!
            NewFolder = IO.Path.Combine(Left(buffer, InStr(1, buffer, ControlChars.NullChar) - 1), "DrariVia")
        Else
            ' Fallback used whenever the shell call returns anything other than 0.
            NewFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "DrariVia")
        End If
        NewFolder = IO.Path.Combine(NewFolder, My.Application.Info.ProductName)

        Return NewFolder
    End Function
    ''' <summary>
    ''' Same lookup as GetCommonAppDataFolder, but the last level is a fixed folder name instead of
    ''' My.Application.Info.ProductName, so the result does not depend on which executable calls it.
    ''' </summary>
    Public Function GetCommonAppDataFolderForInstallerOnly() As String

        'Effects: Get the app directory below the common documents (or common application data) folder
        Dim NewFolder As String = Nothing
        Dim buffer As String = New String(ControlChars.NullChar, MAX_PATH)
        Dim ReturnValue As Integer

        ReturnValue = SHGetFolderPath(IntPtr.Zero, CSIDL_COMMON_DOCUMENTS Or CSIDL_FLAG_CREATE, IntPtr.Zero, SHGFP_TYPE_CURRENT, buffer)
        If ReturnValue = 0 Then ' Success!
            NewFolder = IO.Path.Combine(Left(buffer, InStr(1, buffer, ControlChars.NullChar) - 1), "DrariVia")
        Else
            NewFolder = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "DrariVia")
        End If
        NewFolder = IO.Path.Combine(NewFolder, "DrariVia for AutoCAD")

        Return NewFolder
    End Function
    'Effects: GET number of instances from TEXT 
    Public Function GetOccurrences(ByRef text As String) As Integer

        ' Stays 1 when no marker is found or when matching or parsing throws.
        Dim occurrences As Double = 1
        Try
            ' The matches and their indexes refer to text as it was on entry.
            Dim occurrenceMatches As MatchCollection = RegExAttributeOccurrences.Matches(text)

            If occurrenceMatches.Count > 0 Then
                ' Only the first marker sets the count, read as an integer; for example, "2X 10.5"
                ' gives 2. Later markers are removed but not counted.
                occurrences = GetNumericPart(occurrenceMatches(0).ToString, True)

                'Remove occurrences from TEXT
                For itr As Integer = occurrenceMatches.Count - 1 To 0 Step -1
                    ' Removing from the last match backwards keeps the earlier indexes valid. text
                    ' is ByRef and ends up without any marker, so "2X 10.5" becomes "10.5".
                    text = text.Remove(occurrenceMatches(itr).Index, occurrenceMatches(itr).Length)
                Next
                text = text.Trim()
            End If
        Catch ex As Exception

        End Try
        Return occurrences

    End Function

    ''' <summary>
    ''' Counts the characters after the decimal separator, so "12.345" gives 3 and "12" gives 0.
    ''' text is ByVal, so LocalizeValue only changes this copy. When a "±" stands before the
    ''' separator, the count starts after the "±" instead.
    ''' </summary>
    Public Function GetPrecisionFromString(ByVal text As String) As Integer
        'comas are only allowed in string representative of length measurements
        'should only be 1 comma or decimal in numbers
        Dim occurrences As Integer = 0
        If Not String.IsNullOrEmpty(text) Then
            'local formatted values - consider converting values to default locale
            'before performing this function and store default locale string
            LocalizeValue(text)

            ' After LocalizeValue, both "3.5" and "3,5" use DECIMALSEPARATOR, so one IndexOf finds
            ' the separator in either form.
            Dim decimalLocation As Integer = text.IndexOf(DECIMALSEPARATOR)
            Dim plusMinusLocation As Integer = text.IndexOf("±")
            If (decimalLocation <> -1 And plusMinusLocation = -1) Then
                'we are interested in string representations of positive numbers only
                occurrences = text.Length - decimalLocation - 1
            ElseIf (plusMinusLocation <> -1 And plusMinusLocation < decimalLocation) Then
                occurrences = text.Length - plusMinusLocation - 1
            End If
        End If
        Return occurrences

    End Function

    'Effects: Converts strings from P22 characters to ArialMT Unicode Characters that should render
    'properly in NetInspect.
    Public Function ConvertCharactersFromP22FontForNetInspect(ByVal value As String) As String
        Dim valueFormatted As String = value

        ' Matches come from the untouched input, so each Index still points at the same character
        ' in valueFormatted as long as later positions are edited first.
        Dim matchCollection As MatchCollection = RegexIxGdt2ArialEscapes.Matches(value)
        If matchCollection.Count > 0 Then
            Dim i As Integer
            ' Each match is replaced at its own place, from the last one back, so a character that
            ' one replacement produces is not converted again by another.
            For i = matchCollection.Count - 1 To 0 Step -1
                ' Some replacements are XML entity text such as "&lt;" or "&amp;", so the result
                ' is meant to be placed into XML as it is.
                valueFormatted = valueFormatted.Remove(matchCollection.Item(i).Index, matchCollection.Item(i).Length).Insert(matchCollection.Item(i).Index, ConvertP22Char2Arial(matchCollection.Item(i).Value))
            Next
        End If
        Return valueFormatted
    End Function

    'Effects: Converts a single P22 character to an ArialMT Unicode Character that should render properly in NetInspect
    Private Function ConvertP22Char2Arial(ByVal strP22Chr As String) As String
        ' Characters not listed below fall through and come back unchanged, uppercase "W"
        ' included.
        Dim arialChr As String = strP22Chr

        ' AscW reads only the first character of the string; the only caller passes
        ' single-character regex matches.
        Select Case AscW(strP22Chr)

            ' AddDimensionSymbol writes "w" for a diameter, and ConvertCharactersForP22Font writes
            ' "/" for a degree. This block turns the font's "w", "," and "/" into the real symbols
            ' Ø, ± and °.
            Case &H77 'Diameter
                arialChr = ChrW(&HD8)
            Case &H2C 'Plus/Minus
                arialChr = ChrW(&HB1)
            Case &H2F 'Degree
                arialChr = ChrW(&HB0)
            ' Both the brace and the dash forms become parentheses; ConvertCharactersForP22Font
            ' produces the dashes from "(" and "[" and from ")" and "]".
            Case &H7B, &H2013
                arialChr = "("
            Case &H7D, &H2014
                arialChr = ")"
            ' From U+E000 onward are the font's private-use code points for punctuation. Each maps
            ' to the same ASCII character that ConvertCharactersFromP22Font gives, except the
            ' XML-sensitive ones, which become entity text.
            Case &HE000
                arialChr = ChrW(&H2F)
            Case &HE002
                arialChr = "&quot;"
            Case &HE003
                arialChr = "!"
            Case &HE004
                arialChr = ChrW(&H24)
            Case &HE005
                arialChr = ChrW(&H2C)
            Case &HE006
                arialChr = "&lt;"
            Case &HE007
                arialChr = "&gt;"
            Case &HE008
                arialChr = ChrW(&H23)
            Case &HE009
                arialChr = "&amp;"

            Case &HE00A
                arialChr = ChrW(&H25)
            Case &HE00B
                arialChr = ChrW(&H40)
            Case &HE00C
                arialChr = "?"
            Case &HE00D
                arialChr = ":"
            Case &HE00E
                arialChr = ";"
            Case &HE00F
                arialChr = "*"
            Case &HE010
                arialChr = "="
            Case &HE011
                arialChr = "\"
        End Select

        Return arialChr
    End Function


    ''' <summary>
    ''' Backslash-escapes the regex metacharacters * + ? $ ^ ( ) [ ], so "a(1)*" becomes "a\(1\)\*";
    ''' ".", "|", "{", "}" and "\" are left as they are. Nothing and "" come back unchanged.
    ''' </summary>
    Public Function ConvertToValidRegularExpression(ByVal value As String) As String
        Dim convertedString As String
        If String.IsNullOrEmpty(value) Then
            convertedString = value
        Else
            convertedString = value.Replace("*", "\*").Replace("+", "\+").Replace("?", "\?").Replace("$", "\$").Replace("^", "\^").Replace("(", "\(").Replace(")", "\)").Replace("[", "\[").Replace("]", "\]")
        End If

        Return convertedString
    End Function

    'Effects: Prepends a positive char to value if value is numeric and is positive
    Public Function AddPlusSign(ByVal value As String) As String
        Dim modified As String = value
        Dim number As Double = 0
        ' TryParse uses the current culture. Empty text fails here, so value(0) is never read on
        ' it.
        If Double.TryParse(value, number) Then
            ' The first character is checked, not the sign of number, so "3" gives "+3" while
            ' "+3", "-3" and zero values such as "0.00" come back as given.
            If number <> 0 AndAlso (value(0) <> "+"c AndAlso value(0) <> "-"c) Then
                modified = "+" & value
            End If
        End If
        Return modified
    End Function

    'Effects: Adds a negative char as prefix to value if value is numeric, non-zero and has no sign
    Public Function AddMinusSign(ByVal value As String) As String
        Dim modified As String = value
        Dim number As Double = 0
        ' "3" gives "-3". "+3", "-3", "0" and non-numeric text come back as given, so an
        ' explicitly positive value is never negated.
        If Double.TryParse(value, number) Then
            If number <> 0 AndAlso (value(0) <> "+"c AndAlso value(0) <> "-"c) Then
                modified = "-" & value
            End If
        End If
        Return modified
    End Function

    ''' <summary>
    ''' True when "MIN" appears anywhere in any case, as in "5 min" or "MINIMUM"; Nothing and ""
    ''' give False.
    ''' </summary>
    Public Function IsMinDimension(ByVal value As String) As Boolean
        Dim isMin As Boolean = False
        If Not String.IsNullOrEmpty(value) Then
            isMin = value.ToUpper.Contains("MIN")
        End If

        Return isMin
    End Function
    ''' <summary>
    ''' Same test as IsMinDimension, for "MAX".
    ''' </summary>
    Public Function IsMaxDimension(ByVal value As String) As Boolean
        Dim isMax As Boolean = False
        If Not String.IsNullOrEmpty(value) Then
            isMax = value.ToUpper.Contains("MAX")
        End If

        Return isMax
    End Function

    ''' <summary>
    ''' Prefixes the diameter glyph "w" or an "R" for a radius, so "10" with Diameter gives "w10".
    ''' Other subtypes and empty values come back unchanged, and RemoveDimensionSymbol undoes the
    ''' prefix.
    ''' </summary>
    Public Function AddDimensionSymbol(ByVal value As String, ByVal subType As ExtAttributeSubType_e) As String
        If Not String.IsNullOrEmpty(value) Then
            Select Case subType
                Case ExtAttributeSubType_e.Diameter
                    Return "w" + value
                Case ExtAttributeSubType_e.Radial
                    Return "R" + value
            End Select
        End If
        Return value
    End Function

    ''' <summary>
    ''' Looks only at the start of the trimmed value, where AddDimensionSymbol puts the symbol, and
    ''' strips every leading repeat, e.g. " ww10" gives "10". When no symbol is found, value is left
    ''' untouched and False is returned.
    ''' </summary>
    Public Function RemoveDimensionSymbol(ByRef value As String, ByVal subType As ExtAttributeSubType_e) As Boolean
        Dim removed As Boolean = False
        If Not String.IsNullOrEmpty(value) Then
            Select Case subType
                Case ExtAttributeSubType_e.Diameter
                    If value.TrimStart.StartsWith("w") Then
                        value = value.TrimStart.TrimStart("w"c)
                        removed = True
                    End If
                Case ExtAttributeSubType_e.Radial
                    ' StartsWith and TrimStart are case-sensitive here, so "r10" is not treated as
                    ' radial, and for Diameter an uppercase "W" is kept.
                    If value.TrimStart.StartsWith("R") Then
                        value = value.TrimStart.TrimStart("R"c)
                        removed = True
                    End If
            End Select
        End If

        Return removed
    End Function

    ''' <summary>
    ''' Strips the symbol only where it sits directly before dimPlaceHolder, at every such place.
    ''' With "&lt;&gt;" as the placeholder, "w&lt;&gt; TYP" becomes "&lt;&gt; TYP", and a "w"
    ''' elsewhere stays.
    ''' </summary>
    Public Function RemoveDimensionSymbolBeforePlaceHolder(ByVal value As String, ByVal subType As ExtAttributeSubType_e, ByVal dimPlaceHolder As String) As String
        Dim modified As String = value
        If Not String.IsNullOrEmpty(value) Then
            Select Case subType
                Case ExtAttributeSubType_e.Diameter
                    modified = value.Replace("w" & dimPlaceHolder, dimPlaceHolder)
                Case ExtAttributeSubType_e.Radial
                    modified = value.Replace("R" & dimPlaceHolder, dimPlaceHolder)
            End Select
        End If

        Return modified
    End Function

    ''' <summary>
    ''' Gives the same result as Not String.IsNullOrEmpty, so whitespace-only text counts as
    ''' non-empty.
    ''' </summary>
    Public Function IsNonEmptyString(ByVal msg As String) As Boolean
        Dim nonEmpty As Boolean = True
        If msg Is Nothing OrElse msg.Length = 0 Then
            nonEmpty = False
        End If

        Return nonEmpty
    End Function


    'Effects: Converts value into a string consisting of only characters from the P22 truetype font
    Public Function ConvertCharactersForP22Font(ByVal value As String, Optional ByVal convertToUpper As Boolean = True) As String
        ' convertedChar works as a sentinel: -1 keeps the character (uppercased when
        ' convertToUpper is True), -3 drops it, and any other value is the code point to write.
        Dim convertedChar As Integer
        Dim valueFormatted As StringBuilder = New StringBuilder
        If (IsNonEmptyString(value)) Then
            For i As Integer = 0 To value.Length - 1
                convertedChar = -1
                ' Several inputs collapse onto one glyph. "(" and "[" give U+2013, ")" and "]"
                ' give U+2014, every quote form gives U+E001 or U+E002, and "?", "^", "_" and "~"
                ' all give U+E00C, so converting back yields one representative for each group.
                Select Case value.Chars(i)
                    ' "°" becomes "/", which the font draws as the degree sign; a real "/" becomes
                    ' U+E000 instead.
                    Case ChrW(&HB0)
                        convertedChar = &H2F '°
                    Case ControlChars.NullChar
                        convertedChar = -3 'don't append
                    ' A CR followed by LF is dropped and the LF is copied on the next pass, so
                    ' "A\r\nB" and "A\rB" both come out as "A\nB". A lone or final CR becomes LF.
                    Case ControlChars.Cr
                        convertedChar = -3 'don't append
                        If (i < value.Length - 1) Then
                            If value.Chars(i + 1) <> ControlChars.Lf Then
                                convertedChar = &HA 'Line Break - Conversion for GDT string
                            End If
                        Else
                            convertedChar = &HA 'Line Break - Conversion for GDT string
                        End If
                    Case "("c
                        convertedChar = &H2013
                    Case "["c
                        convertedChar = &H2013
                    Case ")"c
                        convertedChar = &H2014
                    Case "]"c
                        convertedChar = &H2014
                    Case "/"c
                        convertedChar = &HE000
                    Case ChrW(&H2018)
                        convertedChar = &HE001
                    Case ChrW(&H2019)
                        convertedChar = &HE001
                    Case "'"c
                        convertedChar = &HE001
                    Case "`"c
                        convertedChar = &HE001
                    Case """"c
                        convertedChar = &HE002
                    Case ChrW(&H201C)
                        convertedChar = &HE002
                    Case ChrW(&H201D)
                        convertedChar = &HE002
                    Case "!"c
                        convertedChar = &HE003
                    Case "$"c
                        convertedChar = &HE004
                    Case ","c
                        convertedChar = &HE005
                    Case "#"c
                        convertedChar = &HE008
                    Case "&"c
                        convertedChar = &HE009
                    Case "%"c
                        convertedChar = &HE00A
                    Case "@"c
                        convertedChar = &HE00B
                    Case "?"c
                        convertedChar = &HE00C
                    Case ":"c
                        convertedChar = &HE00D
                    Case ";"c
                        convertedChar = &HE00E
                    Case "*"c
                        convertedChar = &HE00F
                    Case "="c
                        convertedChar = &HE010
                    Case "\"c
                        convertedChar = &HE011
                    Case "^"c
                        convertedChar = &HE00C
                    Case "_"c
                        convertedChar = &HE00C
                    Case "~"c
                        convertedChar = &HE00C
                End Select

                If (convertedChar <> -3) Then
                    If convertedChar = -2 Then
                        valueFormatted.Append("  ") ' append two spaces
                    ElseIf convertedChar = -1 Then
                        ' Characters without a mapping, letters and digits included, are
                        ' uppercased using the current culture unless convertToUpper is False.
                        If (convertToUpper) Then
                            valueFormatted.Append(Char.ToUpper(value.Chars(i)))
                        Else
                            valueFormatted.Append(value.Chars(i))
                        End If
                    Else
                        valueFormatted.Append(ChrW(convertedChar))
                    End If

                End If

            Next
        End If

        Return valueFormatted.ToString()
    End Function

    'Effects: Converts the P22 truetype font characters in value back to standard characters
    Public Function ConvertCharactersFromP22Font(ByVal value As String, Optional ByVal convertToUpper As Boolean = True) As String
        Dim convertedValue As String
        Dim valueFormatted As StringBuilder = New StringBuilder
        If (IsNonEmptyString(value)) Then
            For i As Integer = 0 To value.Length - 1
                convertedValue = Nothing
                ' Inverse of ConvertCharactersForP22Font, one character at a time. LF stays LF,
                ' and each collapsed group comes back as one representative, so "[" returns as "("
                ' and "~" as "?".
                Select Case value.Chars(i)
                    ' A plain "/" in font text means degree, so it is returned as "°"; the font's
                    ' real slash is U+E000.
                    Case "/"c
                        convertedValue = ChrW(&HB0) '°
                    Case ChrW(&H2013)
                        convertedValue = "("
                    Case ChrW(&H2014)
                        convertedValue = ")"
                    Case ChrW(&HE000)
                        convertedValue = "/"
                    Case ChrW(&HE001)
                        convertedValue = "'"
                    Case ChrW(&HE002)
                        convertedValue = """"
                    Case ChrW(&HE003)
                        convertedValue = "!"
                    Case ChrW(&HE004)
                        convertedValue = "$"
                    Case ChrW(&HE005)
                        convertedValue = ","
                    Case ChrW(&HE008)
                        convertedValue = "#"
                    Case ChrW(&HE009)
                        convertedValue = "&"
                    Case ChrW(&HE00A)
                        convertedValue = "%"
                    Case ChrW(&HE00B)
                        convertedValue = "@"
                    Case ChrW(&HE00C)
                        convertedValue = "?"
                    Case ChrW(&HE00D)
                        convertedValue = ":"
                    Case ChrW(&HE00E)
                        convertedValue = ";"
                    Case ChrW(&HE00F)
                        convertedValue = "*"
                    Case ChrW(&HE010)
                        convertedValue = "="
                    Case ChrW(&HE011)
                        convertedValue = "\"
                End Select

                If (convertedValue IsNot Nothing) Then
                    valueFormatted.Append(convertedValue)
                Else
                    valueFormatted.Append(value.Chars(i))
                End If

            Next
        End If

        Return valueFormatted.ToString()
    End Function

    Public Function StripIllegalXMLChars(ByVal text As String) As String
        'According to http://www.w3.org/TR/xml/#charsets, valid XML characters are:
        'Char ::= #x9 | #xA | #xD | [#x20-#xD7FF] | [#xE000-#xFFFD] | [#x10000-#x10FFFF]
        If text Is Nothing Then Return ""
        Dim stringBuilder As New StringBuilder()
        ' Each UTF-16 code unit is checked on its own, so surrogate code units (D800 to DFFF), and
        ' with them every character above U+FFFF, are removed. Nothing gives "".
        For i As Integer = 0 To text.Length - 1
            Dim charCode As Integer = AscW(text(i))
            If charCode = &H9 OrElse charCode = &HA OrElse charCode = &HD OrElse _
            (charCode >= &H20 AndAlso charCode <= &HD7FF) OrElse _
            (charCode >= &HE000 AndAlso charCode <= &HFFFD) Then
                stringBuilder.Append(text(i))
            End If
        Next
        Return stringBuilder.ToString()
    End Function

    ''' <summary>
    ''' Splits at the first "." into two integers: "3.25" gives 3 and 25, "7" gives 7 and 0, "3."
    ''' gives 3 and 0. The fraction is read as a whole number, so "3.05" and "3.5" both give 5. If
    ''' the part before the dot is not an integer, both outputs stay 0. charNoString must not be
    ''' Nothing.
    ''' </summary>
    Public Sub ParseNumberFromString(ByVal charNoString As String, ByRef intVal As Integer, ByRef decimalVal As Integer)
        intVal = 0
        decimalVal = 0

        Dim dotIdx As Integer = charNoString.IndexOf(".")
        If (dotIdx <> -1) Then
            If (Integer.TryParse(charNoString.Substring(0, dotIdx), intVal)) Then
                If dotIdx < charNoString.Length - 1 Then
                    Integer.TryParse(charNoString.Substring(dotIdx + 1), decimalVal)
                End If
            End If
        Else
            Integer.TryParse(charNoString, intVal)
        End If
    End Sub

    ''' <summary>
    ''' The adjustment is scaled by 10 and added to the part after the dot, with CInt rounding half
    ''' to even. Examples: "3.2" with 0.1 gives "3.3", "3" with 0.1 gives "3.1", "3.1" with -0.1
    ''' gives "3", since a zero decimal part is dropped, and "3" with -0.1 borrows one to give "2.9".
    ''' </summary>
    Public Function AdjustStringNumber(ByVal charNoString As String, ByVal adjustmentAmount As Double) As String
        Dim decimalVal As Integer
        Dim intVal As Integer

        Dim retVal As String
        Dim workingDecimalVal As Integer
        ' When parsing fails, both parts are 0, so "abc" with 0.1 gives "0.1". The adjustment
        ' applies to the integer read after the dot with no carry upward, so "3.9" with 0.1 gives
        ' "3.10" and "3.25" with 0.1 gives "3.26".
        retVal = charNoString

        ParseNumberFromString(charNoString, intVal, decimalVal)

        'modify decimal val
        workingDecimalVal = decimalVal + CInt(adjustmentAmount * 10)

        ' if decimal val positive, leave alone. else subtract one from intVal and set logic value for decimalval
        If workingDecimalVal < 0 Then
            intVal = intVal - 1
            decimalVal = workingDecimalVal + 10
        Else
            decimalVal = workingDecimalVal
        End If
        If (decimalVal > 0) Then
            retVal = intVal.ToString() & "." & decimalVal.ToString
        Else
            retVal = intVal.ToString()
        End If
        Return retVal
    End Function

    ' This works on more than the single decimal place i.e. 1.1.1
    Public Function ParseNumberPartsFromString(ByVal charNoString As String) As Integer()
        ' Returns Nothing when no parts remain after dropping empty ones ("" or "..") or when any
        ' part is not an integer ("1.a"). Empty segments are skipped, so "1..2" gives {1, 2}.
        ' charNoString must not be Nothing.
        Dim retVal() As Integer = Nothing
        Dim intVal As Integer
        Dim strParts() As String

        intVal = 0

        strParts = charNoString.Split(New Char() {"."c}, StringSplitOptions.RemoveEmptyEntries)
        If strParts IsNot Nothing AndAlso strParts.Length > 0 Then
            ReDim retVal(0 To strParts.Length - 1)
            For i As Integer = 0 To strParts.Length - 1
                If (Integer.TryParse(strParts(i), intVal)) Then
                    retVal(i) = intVal
                Else
                    retVal = Nothing
                    Return retVal
                End If
            Next
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Moves the last dotted part by adjustmentAmount times 10, rounded, so "1.2.3" with 0.1 gives
    ''' "1.2.4" and "3.2" with -0.1 gives "3.1". Unparsable input throws.
    ''' </summary>
    Public Function AdjustLastNumberPart(ByVal charNoString As String, ByVal adjustmentAmount As Double) As String
        Dim numberParts() As Integer
        Dim sBuild As StringBuilder = New StringBuilder
        Dim index As Integer
        Dim val As Integer = 0

        numberParts = ParseNumberPartsFromString(charNoString)


        If numberParts IsNot Nothing AndAlso numberParts.Length > 0 Then

            ' A positive fractional adjustment on a single-part number first adds a 0 part, so "3"
            ' with 0.1 becomes {3, 0} and then "3.1". A negative one adds no part, so "3" with
            ' -0.1 gives "2".
            If (adjustmentAmount - CInt(adjustmentAmount) > 0 AndAlso numberParts.Length = 1) Then
                ReDim Preserve numberParts(0 To numberParts.Length)
            End If
            ' Adjust the NumberPart value that contains the decimal.
            val = numberParts(numberParts.Length - 1)
            ' Parts are not carried, so a part can pass 9 or drop below 0; "3.9" with 0.1 gives
            ' "3.10".
            val = val + CInt(adjustmentAmount * 10)

            numberParts(numberParts.Length - 1) = val

        Else
            Throw New Exception(String.Format("Failed to parse numbers from {0}", charNoString))
        End If

        ' Now build the string based on the numberparts array.
        For index = 0 To numberParts.Length - 1
            If index > 0 Then
                sBuild.Append(".")
            End If
            sBuild.Append(numberParts(index).ToString())
        Next

        Return sBuild.ToString()
    End Function


    'increments character number by 1
    Public Function IncrementStringNumber(ByVal stringToIncrement As String) As String
        ' Adds 1 to the number after the first dot, or to the whole value when there is no dot:
        ' "3.9" gives "3.10" and "7" gives "8". Text whose part after the first dot is not an
        ' integer, such as "1.2.3" or "3.", comes back unchanged, as does non-numeric text;
        ' Nothing gives Nothing.
        Dim decimalVal As Integer
        Dim intVal As Integer
        Dim retVal As String

        retVal = stringToIncrement
        If stringToIncrement IsNot Nothing Then
            Dim dotIdx As Integer = stringToIncrement.IndexOf(".")
            If dotIdx <> -1 Then
                If Integer.TryParse(stringToIncrement.Substring(dotIdx + 1), decimalVal) Then
                    retVal = stringToIncrement.Substring(0, dotIdx + 1) & (decimalVal + 1).ToString
                End If
            Else
                If Integer.TryParse(stringToIncrement, intVal) Then
                    retVal = (intVal + 1).ToString
                End If
            End If
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Inverse of ParseNumberPartsFromString: {1,2,3} gives "1.2.3", and Nothing or an empty array
    ''' gives "".
    ''' </summary>
    Public Function GenerateCharNumberString(ByRef numberParts() As Integer) As String
        Dim numberDisplayed As StringBuilder = New StringBuilder
        If numberParts IsNot Nothing AndAlso numberParts.Length > 0 Then
            For i As Integer = 0 To numberParts.Length - 1
                If i > 0 Then
                    numberDisplayed.Append(".")
                End If
                numberDisplayed.Append(numberParts(i))
            Next
        End If
        Return numberDisplayed.ToString

    End Function

    ' Given 1.1  -> 1.1.1
    '       1.1.1 -> 1.1.1.1
    Public Function AddCharNumberSubLevel(ByRef charNumber As String, Optional ByVal newSubLevelDefaultValue As Integer = 1) As String
        Dim ret As String = charNumber
        Dim numberParts() As Integer = ParseNumberPartsFromString(charNumber)
        If numberParts IsNot Nothing AndAlso numberParts.Length > 0 Then
            ReDim Preserve numberParts(0 To numberParts.Length)
            ' ReDim Preserve added one slot holding 0 at the end; walking from the end down to
            ' index 2 shifts parts 1 onward right without overwriting any part before it is
            ' copied.
            For i As Integer = numberParts.Length - 1 To 2 Step -1
                numberParts(i) = numberParts(i - 1)
            Next
            numberParts(1) = newSubLevelDefaultValue
            ret = GenerateCharNumberString(numberParts)

        End If
        Return ret
    End Function

    'Effects: Returns the interger part of a string containing numbers and special characters
    Public Function GetPositiveIntegerPart(ByVal text As String) As Integer
        ' Reads the first unbroken run of digits and ignores anything after it, so "ab12c34" gives
        ' 12 and "-5" gives 5. Integer.TryParse writes 0 when it fails, so text without digits,
        ' Nothing, or a run too long for Integer returns 0 rather than the starting -1.
        Dim intVal As Integer = -1
        Dim workingString As New StringBuilder
        If text IsNot Nothing Then
            Dim trimmedText As String = text.Trim
            Dim bNumberFound As Boolean = False
            For i As Integer = 0 To trimmedText.Length - 1
                If Char.IsDigit(trimmedText(i)) Then
                    workingString.Append(trimmedText(i))
                    bNumberFound = True
                Else
                    If bNumberFound Then
                        Exit For
                    End If
                End If
            Next
        End If
        Integer.TryParse(workingString.ToString, intVal)

        Return intVal
    End Function

    ''' <summary>
    ''' text is ByRef and comes back normalized. U+E005 becomes ",", then "." and "," are both
    ''' turned into DECIMALSEPARATOR when that is "," or ".", so with "." "3,5" becomes "3.5" and
    ''' parses to 3.5. For Angular values, trailing "°" signs are trimmed before parsing. text must
    ''' not be Nothing.
    ''' </summary>
    Public Function DoubleParse(ByRef text As String, ByRef value As Double, Optional ByVal subType As ExtAttributeSubType_e = ExtAttributeSubType_e.NA) As Boolean

        text = text.Replace(ChrW(&HE005), ",")
        If (DECIMALSEPARATOR.Equals(",")) Then
            text = text.Replace(".", ",")
        ElseIf (DECIMALSEPARATOR.Equals(".")) Then
            text = text.Replace(",", ".")
        End If

        Dim success As Boolean = False

        If subType = ExtAttributeSubType_e.Angular Then
            success = Double.TryParse(text.TrimEnd("°"c), value)
        Else
            success = Double.TryParse(text, value)
        End If

        Return success
    End Function


    'No need to call ConvertCharactersFromP22Font since this opertion only deals with Regular Numbers
    Public Function GetStringParsedWithRegEx(ByVal text As String, ByVal regExPattern As String, Optional ByVal decimalSeparator As String = ".") As String
        ' Returns every match of the pattern joined by single spaces, so "w12.5 TYP 2X" with
        ' REGEXNUMERICPATTERN gives "12.5 2", and no match gives "". An empty text or pattern
        ' skips matching.
        Dim convertedString As String = text
        If Not String.IsNullOrEmpty(text) AndAlso Not String.IsNullOrEmpty(regExPattern) Then
            ' Every "\." in the pattern becomes "\" plus decimalSeparator, so with "," the numeric
            ' pattern accepts "12,5". The added backslash keeps a separator literal even if it has
            ' regex meaning.
            Dim localizedPattern As String = regExPattern.Replace("\.", "\" & decimalSeparator)
            Dim regEx As Regex = New Regex(localizedPattern, RegexOptions.IgnorePatternWhitespace Or RegexOptions.Compiled Or RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
            Dim mCollection As MatchCollection = regEx.Matches(text)

            ' Matches always returns a collection, so once matching has run the result is built
            ' from the matches alone.
            If mCollection IsNot Nothing Then
                convertedString = ""
                For Each match As Match In mCollection
                    convertedString += match.ToString() & " "
                Next
            End If
        End If

        Return convertedString.Trim()
    End Function

    ''' <summary>
    ''' Each matched text is replaced by its ConvertCharactersFromP22Font form; with
    ''' REGEXFONTSPECIALCHARACTERS, a run of U+E00D U+E005 becomes ":,".
    ''' </summary>
    Public Function GetStringParsedWithRegExAndCharacterReplacement(ByVal text As String, ByVal regExPattern As String, Optional ByVal decimalSeparator As String = ".") As String
        Dim convertedString As String = text
        If Not String.IsNullOrEmpty(text) AndAlso Not String.IsNullOrEmpty(regExPattern) Then
            Dim regEx As Regex = New Regex(regExPattern, RegexOptions.IgnorePatternWhitespace Or RegexOptions.Compiled Or RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant)
            Dim mCollection As MatchCollection = regEx.Matches(text)

            If mCollection IsNot Nothing Then
                For Each match As Match In mCollection
                    ' String.Replace changes every copy of the matched text in the whole string,
                    ' including copies that were not matches themselves.
                    convertedString = convertedString.Replace(match.ToString(), ConvertCharactersFromP22Font(match.ToString()))
                Next
            End If
        End If
        Return convertedString.Trim()
    End Function


    ''' <summary>
    ''' Finds the first number in the trimmed text and returns its characters, or "" when none is
    ''' found. Whitespace is skipped everywhere, so "1 2" gives "12". Any other character is skipped
    ''' before the number starts and ends it afterwards.
    ''' </summary>
    Public Function GetNumericPartAsString(ByVal text As String, Optional ByVal processIntegersOnly As Boolean = True) As String
        Dim numberBuilder As New StringBuilder

        Dim reachedFirstNumber As Boolean = False

        If (Not String.IsNullOrEmpty(text)) Then
            ' Read from the culture at call time, unlike DECIMALSEPARATOR, which is fixed when the
            ' module loads.
            Dim localizedDecimalPointChar As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            Dim groupSep As String = CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator

            Dim trimmedText As String = text.Trim

            For i As Integer = 0 To trimmedText.Length - 1
                If (Char.IsWhiteSpace(trimmedText(i))) Then
                    Continue For
                End If

                ' A "-" is kept only before anything has been taken, the group separator only
                ' after, and the decimal separator only when processIntegersOnly is False. With
                ' ".", "Ø 1,250.75 mm" gives "1,250" for integers only and "1,250.75" otherwise,
                ' and "x-5" gives "-5".
                If (Not Char.IsDigit(trimmedText(i))) Then
                    If (Not reachedFirstNumber AndAlso trimmedText(i) = "-") Then
                        'working towards first number
                    ElseIf (reachedFirstNumber AndAlso trimmedText(i) = groupSep) Then
                    ElseIf (Not processIntegersOnly AndAlso trimmedText(i) = localizedDecimalPointChar) Then
                    Else
                        If reachedFirstNumber Then
                            Exit For
                        Else
                            Continue For
                        End If
                    End If

                End If

                numberBuilder.Append(trimmedText(i))
                ' Any kept character, including a lone "-", counts as the start of the number, so
                ' "a-b5" stops at "b" and returns "-".
                reachedFirstNumber = True
            Next
        End If

        If (reachedFirstNumber) Then
            Return numberBuilder.ToString()
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' Double.MinValue signals that GetNumericPartAsString found nothing. Text that it found but
    ''' that does not parse, such as "-", makes TryParse write 0 instead. The default parse style
    ''' accepts group separators, so "1,250" with "," as the group separator gives 1250.
    ''' </summary>
    Public Function GetNumericPart(ByVal text As String, Optional ByVal processIntegersOnly As Boolean = True) As Double
        Dim dblVal As Double = Double.MinValue

        Dim numberString As String = GetNumericPartAsString(text, processIntegersOnly)
        If (Not String.IsNullOrEmpty(numberString)) Then
            Double.TryParse(numberString, dblVal)
        End If

        Return dblVal
    End Function

    ''' <summary>
    ''' Writes the font link into every hive listed under HKEY_USERS, which lists only loaded hives,
    ''' so users who are not logged on are not reached. Writing there needs write access to those
    ''' hives. Any failure surfaces as one exception with a fixed message, after Finally has
    ''' restored linking.
    ''' </summary>
    Public Sub CreateEUDCRegistryEntryForAllUsers()

        Dim enabled As Boolean = False
        Try
            Dim usersReg As RegistryKey = Registry.Users
            Dim usersArray() As String = usersReg.GetSubKeyNames
            If usersArray IsNot Nothing Then
                ' Linking is switched off while values change. enabled records whether that call
                ' succeeded, and only then does Finally switch linking on again.
                enabled = SafelyEnableEUDC(False) ' Temporarily suspend use of the EUDC
                For itr As Integer = 0 To usersArray.Length - 1
                    ' A hive that cannot be opened gives Nothing here, which then fails inside
                    ' CreateRegistryKey and ends the loop. Each opened hive is closed again.
                    Using userKey As RegistryKey = usersReg.OpenSubKey(usersArray(itr), True)
                        CreateEUDCRegistryEntryForUser(userKey)
                    End Using
                Next
            End If
        Catch exp As Exception
            Throw New Exception("Failed to create required registry entries")
        Finally
            If enabled Then
                enabled = SafelyEnableEUDC(True) ' Enable the EUDC
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of CreateEUDCRegistryEntryForAllUsers: the font value is deleted from each code-page
    ''' key of each loaded hive, while the EUDC and code-page keys themselves remain.
    ''' </summary>
    Public Sub RemoveEUDCRegistryEntryForAllUsers()

        Dim enabled As Boolean = False
        Try
            Dim usersReg As RegistryKey = Registry.Users
            Dim usersArray() As String = usersReg.GetSubKeyNames
            If usersArray IsNot Nothing Then
                enabled = SafelyEnableEUDC(False) ' Temporarily suspend use of the EUDC
                For itr As Integer = 0 To usersArray.Length - 1
                    ' A hive that cannot be opened gives Nothing, which throws inside
                    ' RemoveEUDCRegistryEntryForUser and ends the loop with the fixed-message
                    ' exception.
                    Using userKey As RegistryKey = usersReg.OpenSubKey(usersArray(itr), True)
                        RemoveEUDCRegistryEntryForUser(userKey)
                    End Using
                Next
            End If
        Catch exp As Exception
            Throw New Exception("Failed to remove registry entries")
        Finally
            If enabled Then
                enabled = SafelyEnableEUDC(True) ' Enable the EUDC
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Current-user variant that needs no HKEY_USERS access. A failure is shown in a message box
    ''' instead of being thrown, so the caller continues either way.
    ''' </summary>
    Public Sub CreateEUDCRegistryEntry()

        Dim enabled As Boolean = False
        Try
            enabled = SafelyEnableEUDC(False) ' Temporarily suspend use of the EUDC
            CreateEUDCRegistryEntryForUser(Registry.CurrentUser)
        Catch exp As Exception
            MsgBox("Failure to create custom font registry entry. " & exp.Message, MsgBoxStyle.Critical, "DrariVia - Error")
        Finally
            If enabled Then
                enabled = SafelyEnableEUDC(True) 'Re-enable the EUDC
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns the fractional part of x scaled to denominator and rounded to a whole count: 2.3
    ''' with 16 gives 0.3 × 16 = 4.8, which rounds to 5. Decimal Mod keeps the sign of x, so -2.3
    ''' gives -5, and 0.09375 with 16 gives exactly 1.5, which rounds to 2.
    ''' </summary>
    Public Function GetNumerator(ByVal x As Decimal, ByVal denominator As Integer) As Decimal
        x = x Mod Decimal.One        'so, x =  .876
        x *= denominator          'x = 10000*.376=3760.
        Return Decimal.Round(x, 0)   'Notice this is the "bankers rounding method"
        'It just means the remainder of .5 would round down to the nearest even number.
    End Function
    ''' <summary>
    ''' Euclid's algorithm on absolute values. For 12 and 16: 12 Mod 16 = 12, 16 Mod 12 = 4, 12 Mod
    ''' 4 = 0, so the result is 4. x = 0 returns |y|, and y must not be 0, since Integer Mod by 0
    ''' throws DivideByZeroException.
    ''' </summary>
    Public Function GetGCF(ByVal x As Integer, ByVal y As Integer) As Integer
        x = Math.Abs(x)
        y = Math.Abs(y)

        Do
            Dim remainder As Integer = x Mod y

            If remainder = 0 Then
                Return y
            End If

            x = y
            y = remainder
        Loop
    End Function

    'Effects: Gets the decimal precision of the numeric string value. If scientific notation is used, then precision is not detected
    Public Function GetDecimalPrecision(ByVal stringValue As String) As Integer
        ' Counts everything after the first separator, so "1.250" gives 3 and "1.25mm" gives 4;
        ' text without the separator gives 0.
        Dim precision As Integer = 0
        If Not String.IsNullOrEmpty(stringValue) Then

            Dim decimalIndex As Integer = stringValue.IndexOf(ExtCommonModule.DECIMALSEPARATOR)

            If decimalIndex <> -1 Then
                precision = stringValue.Length - decimalIndex - 1
            End If

        End If

        If precision < 0 Then precision = 0

        Return precision
    End Function

    'Effects: Calculate value based on a fraction defined by the  denominator and compareValue
    Public Function GetFractionalPrecision(ByVal fractionalBase As Integer, ByVal compareValue As Double) As Integer
        ' Turns the number of decimal digits in compareValue into a power-of-two denominator: 0.5
        ' gives 2, 0.25 gives 4 and 0.125 gives 8. A whole number has no separator and gives
        ' fractionalBase. ToString uses the current culture, while DECIMALSEPARATOR was fixed at
        ' load.
        Dim precision As Integer = fractionalBase
        Dim stringValue As String = compareValue.ToString()

        If Not String.IsNullOrEmpty(stringValue) Then
            Dim fractionalIndex As Integer = stringValue.IndexOf(ExtCommonModule.DECIMALSEPARATOR)

            If fractionalIndex <> -1 Then
                Dim fractionalSpecifierInPower As Integer
                fractionalSpecifierInPower = stringValue.Length - fractionalIndex - 1
                precision = Math.Pow(2, fractionalSpecifierInPower)
            End If

        End If

        Return precision
    End Function


    ''' <summary>
    ''' Rounds d to the nearest 1/Maxd and writes it as a reduced mixed fraction. 2.3 with 16 gives
    ''' "2 5/16", 0.5 with 8 gives "1/2", -2.3 with 16 gives "-2 5/16" and 2.01 with 16 gives "2".
    ''' Maxd must not be 0, and the whole part must fit in a Short.
    ''' </summary>
    Public Function GetRoundedFractionS(ByVal d As Decimal, ByVal Maxd As Integer) As String
        'simplest way I know to round to the 
        'nearest power of 2 is to just multiply 
        'and divide by the number as you 
        'might have guessed
        Dim wholePart As Short = Convert.ToInt16(Math.Truncate(d)) 'get the integer part of our value.
        Dim num As Integer = Convert.ToInt32(GetNumerator(d, Maxd))
        Dim cd As Integer = GetGCF(num, Maxd)
        Dim numerator As Integer
        Dim denominator As Integer
        If cd = 0 Then 'we have no numerator at this point!
            Return "0"
        End If

        ' cd divides num exactly, so the result has no remainder even though "/" produces a
        ' Double.
        numerator = num / cd
        If (numerator = 0) Then
            Return wholePart.ToString
        ElseIf numerator < 0 AndAlso wholePart < 0 Then
            ' With a negative whole part, the sign appears once, in front of the whole number. For
            ' -0.5 the whole part is 0, so the sign stays on the numerator, giving "-1/2".
            numerator = Math.Abs(numerator)
        End If
        denominator = Maxd / cd
        ' A fraction that rounds up to a whole unit carries into the whole part: 2.99 with 16
        ' gives "3".
        If Math.Abs(numerator) = denominator Then Return (wholePart + Math.Sign(num)).ToString
        If wholePart <> 0 Then
            Return wholePart.ToString & " " & numerator.ToString & "/" & denominator.ToString
        Else
            Return (numerator).ToString & "/" & (denominator).ToString
        End If
    End Function
    ''' <summary>
    ''' Same rounding as GetRoundedFractionS, but returns the value: 2.3 with 16 gives 2 + 5/16 =
    ''' 2.3125, -2.3 gives -2.3125 and 2.99 gives 3. The same Short range applies to the whole part.
    ''' </summary>
    Public Function GetRoundedFraction(ByVal d As Double, ByVal Maxd As Integer) As Double
        'simplest way I know to round to the 
        'nearest power of 2 is to just multiply 
        'and divide by the number as you 
        'might have guessed
        Dim wholePart As Short = Math.Truncate(d) 'get the integer part of our value.
        Dim num As Double = Convert.ToDouble(GetNumerator(d, Maxd))
        Dim cd As Integer = GetGCF(num, Maxd)
        Dim denominator As Double

        If cd = 0 Then 'we have no numerator at this point!
            Return "0"
        End If
        num = CInt(num / cd)
        If num = 0 Then
            Return wholePart
        End If
        denominator = CInt(Maxd / cd)
        Return wholePart + (num / denominator)
    End Function
    ''' <summary>
    ''' Parses feet-and-inch text into inches: 2'3 1/2" gives 2 × 12 + 3 + 0.5 = 27.5, 1/2" gives
    ''' 0.5 and 5' gives 60. Without the inch mark, only text with a foot mark succeeds, so "3.5"
    ''' returns False. decimalVal may already hold a partial sum when False is returned.
    ''' </summary>
    Public Function FractionToDecimal(ByVal frac As String, ByRef decimalVal As Double) As Boolean

        decimalVal = 0
        If Not String.IsNullOrEmpty(frac) Then
            frac = frac.Trim()

            Dim feetInchesIdx As Integer = frac.IndexOf("'")
            If feetInchesIdx <> -1 Then
                Dim strFeet As String = frac.Substring(0, feetInchesIdx)
                frac = frac.Substring(feetInchesIdx + 1)

                Dim feetVal As Double
                If Double.TryParse(strFeet, feetVal) Then
                    decimalVal = feetVal * 12
                Else
                    Return False
                End If
            End If

            ' Leading minus signs of the inch part are dropped, so -1/2" gives 0.5.
            frac = frac.TrimStart(New Char() {"-"c})

            Dim delimiterIdx As Integer = frac.IndexOf("""")
            If delimiterIdx <> -1 Then
                Dim strTemp As String

                frac = frac.Substring(0, delimiterIdx)
                ' A space separates whole inches from a fraction. Splitting is on single spaces,
                ' so two spaces, or a space right after the foot mark, produce an empty part that
                ' fails to parse.
                Dim spaceIdx As Integer = frac.IndexOf(" ")
                If (spaceIdx <> -1) Then
                    Dim strParts() As String = frac.Split(New Char() {" "c})
                    strTemp = strParts(0).Trim
                    Dim leadingValue As Double
                    If Double.TryParse(strTemp, leadingValue) Then
                        decimalVal = decimalVal + leadingValue
                    Else
                        Return False
                    End If

                    If (strParts.Length > 1) Then
                        frac = strParts(1).Trim
                    Else
                        frac = "0"
                    End If
                End If

                Dim fractionDelimiterIdx As Integer = frac.IndexOf("/")

                Dim decimalEquivalent = 0.0
                If (fractionDelimiterIdx <> -1) Then
                    Dim arrFrags() As String = frac.Split(New Char() {"/"c})
                    Dim numerator As Double = 0.0
                    Dim denominator As Double = 0.0
                    ' Exactly one "/" is accepted, so "1/2/3" returns False.
                    If arrFrags.Length = 2 Then
                        If Double.TryParse(arrFrags(0), numerator) AndAlso Double.TryParse(arrFrags(1), denominator) Then
                            decimalEquivalent = numerator / denominator
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                    decimalVal = decimalVal + decimalEquivalent
                Else
                    If Double.TryParse(frac, decimalEquivalent) Then
                        decimalVal = decimalVal + decimalEquivalent
                    Else
                        Return False
                    End If
                End If
            Else
                ' With no inch mark, a foot mark alone counts as complete and any text after it is
                ' not read, so 5'7 gives 60.
                If feetInchesIdx <> -1 Then
                    Return True
                End If
                Return False
            End If
        Else
            Return False
        End If

        Return True
    End Function


    'GetPolarCoordinateR
    'Returns: The Radial coordinate of a polar coordinate representing the distance from the arc center and the attribute
    'Requires: X and Y View are the arc center coordinates 
    Public Function GetPolarCoordinateRForDimension(ByVal Xview As Double, ByVal Yview As Double, ByVal Xattribute As Double, ByVal Yattribute As Double) As Double
        ' Euclidean distance rounded to 5 decimals; a centre of (0, 0) and an attribute at (3, 4)
        ' give 5.
        Dim xdiff As Double = Xview - Xattribute
        Dim ydiff As Double = Yview - Yattribute

        Return Math.Round(Math.Sqrt(Math.Pow(xdiff, 2) + Math.Pow(ydiff, 2)), 5)
    End Function
    'GetPolarCoordinateTheta
    'Returns: The angular coordinate of a polar coordinate representing the distance from the arc center and the attribute
    'Requires: X and Y View are the arc center coordinates 
    Public Function GetPolarCoordinateThetaForDimension(ByVal Xview As Double, ByVal Yview As Double, ByVal Xattribute As Double, ByVal Yattribute As Double) As Double
        Dim theta As Double
        Dim xdiff As Double = Xview - Xattribute
        Dim ydiff As Double = Yview - Yattribute
        ' The angle is that of the vector view minus attribute, in radians rounded to 5 decimals,
        ' and the branches give results from just above -π/2 up to 3π/2. With the view at (0, 0),
        ' an attribute at (-1, -1) gives 0.7854, one at (1, 1) gives 3.92699, and equal points
        ' give π (3.14159).
        theta = 0
        'According to position in an x-y coordinate system
        If (xdiff > 0) Then
            If (ydiff > 0) Then
                'quadrant 1
                theta = Math.Atan2(Math.Abs(ydiff), Math.Abs(xdiff))
            Else
                ' quadrant 4
                theta = -1 * Math.Atan2(Math.Abs(ydiff), Math.Abs(xdiff))
            End If
        Else
            If (ydiff > 0) Then
                'quadrant 2
                theta = Math.PI - Math.Atan2(Math.Abs(ydiff), Math.Abs(xdiff))
            Else
                'quadrant 3
                theta = Math.PI + Math.Atan2(Math.Abs(ydiff), Math.Abs(xdiff))
            End If
        End If

        theta = Math.Round(theta, 5)
        Return theta
    End Function

    ''' <summary>
    ''' Any exception from the native call becomes False, so callers treat "could not switch" the
    ''' same as "switch reported failure" and skip the later restore.
    ''' </summary>
    Private Function SafelyEnableEUDC(ByVal enable As Boolean) As Boolean
        Dim enabled As Boolean = False
        Try
            enabled = EnableEUDC(enable)
        Catch exp As Exception
            Return False
        End Try

        Return enabled
    End Function

    ''' <summary>
    ''' Opens subKeyName when it exists and creates it otherwise, so repeated runs reuse existing
    ''' keys. writable only affects the open path, because CreateSubKey returns a writable key.
    ''' </summary>
    Private Function CreateRegistryKey(ByRef parentKey As RegistryKey, ByVal subKeyName As String, Optional ByVal writable As Boolean = True) As RegistryKey
        Dim regKey As RegistryKey = Nothing

        'Check to see if key exists
        regKey = parentKey.OpenSubKey(subKeyName, writable)

        If regKey Is Nothing Then
            regKey = parentKey.CreateSubKey(subKeyName)
        End If

        Return regKey
    End Function

    ''' <summary>
    ''' Writes only when the stored value is missing, empty or different under an ordinal,
    ''' case-sensitive comparison, so an unchanged entry is not rewritten. The result is always
    ''' True.
    ''' </summary>
    Private Function UpdateRegistryKey(ByRef parentKey As RegistryKey, ByVal subKeyName As String, ByVal subKeyValue As String) As Boolean
        Dim currentValue As String = CType(parentKey.GetValue(subKeyName), String)
        If (String.IsNullOrEmpty(currentValue) OrElse Not subKeyValue.Equals(currentValue)) Then
            parentKey.SetValue(subKeyName, subKeyValue)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Points each of fourteen code-page keys under EUDC (1250 to 1258, 874, 932, 936, 949, 950) at
    ''' the same .TTE file in %WinDir%\Fonts, with the font face name as the value name. Windows
    ''' reads these per-code-page entries to link end-user-defined characters to that face.
    ''' </summary>
    Private Sub CreateEUDCRegistryEntryForUser(ByRef user As RegistryKey)

        Dim windowsFolder As String = Environment.ExpandEnvironmentVariables("%WinDir%")
        Dim fontDir As String = Path.Combine(windowsFolder, "Fonts")
        Dim fontPath As String = Path.Combine(fontDir, "p22 forward slash.TTE")

        ' Opening EUDC through CreateRegistryKey also creates it in a hive where it is missing.
        Dim eudc As RegistryKey = CreateRegistryKey(user, "EUDC", True)
        Dim codePage As RegistryKey = CreateRegistryKey(eudc, "1250", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "1251", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "1252", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "1253", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "1254", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "1255", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "1256", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "1257", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "1258", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "874", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "932", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "936", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "949", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)

        codePage = CreateRegistryKey(eudc, "950", True)
        UpdateRegistryKey(codePage, "P22 GDT No Frames", fontPath)
    End Sub

    ''' <summary>
    ''' Deletes the font-face value from the same fourteen code-page keys. A missing EUDC key,
    ''' code-page key or value is skipped without error, and the keys themselves stay.
    ''' </summary>
    Private Sub RemoveEUDCRegistryEntryForUser(ByRef user As RegistryKey)
        Dim eudc As RegistryKey = user.OpenSubKey("EUDC", True)
        If eudc IsNot Nothing Then
            Dim codePage As RegistryKey = eudc.OpenSubKey("1250", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("1251", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("1252", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("1253", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("1254", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("1255", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("1256", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("1257", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("1258", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("874", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("932", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("936", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("949", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If

            codePage = eudc.OpenSubKey("950", True)
            If codePage IsNot Nothing Then
                codePage.DeleteValue("P22 GDT No Frames", False)
            End If
        End If
    End Sub


End Module
