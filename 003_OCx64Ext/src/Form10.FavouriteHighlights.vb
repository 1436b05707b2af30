Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class Form10
    Inherits Form

    ''' <summary>
    ''' Colours every button from A001 to A255 from the stored favourite marks. A marked button gets
    ''' the theme's highlight grey and an unmarked one gets the form's own background. Each button
    ''' is always assigned one colour or the other, so calling this again after a mark is added or
    ''' removed brings the whole grid back in line with the settings. Nothing is carried over from
    ''' an earlier call. The highlight grey and the reset colour are both taken at call time, so a
    ''' later theme or background change shows only after this runs again.
    ''' </summary>
    Sub setFavs()
        ' An error anywhere below does not end the method. Execution resumes with the following
        ' statement, so the remaining buttons are still processed. No error reaches the caller and
        ' none is reported, so a bad stored value shows only as a button whose colour did not
        ' change.
        On Error Resume Next
        ' The % suffix makes all three Integer. They are the red, green and blue parts of the
        ' highlight and are always given the same value, which makes a neutral grey; a different
        ' value in only one of them would tint every highlighted button. Each must stay within 0
        ' to 255. Outside that range Color.FromArgb throws, the assignment is skipped, and the
        ' button keeps whatever colour it had before.
        Dim lColor%, sColor%, tColor%
        ' The light grey, 212 on each channel, is used unless the flag checked next says
        ' otherwise.
        lColor = 212
        ' sColor takes the same 212 as lColor. A Dim'd Integer starts at 0, so without this line
        ' the light highlight would be FromArgb(212, 0, 212), a magenta tint on each marked
        ' button.
        sColor = 212
        ' tColor completes the light grey. If it were left at its starting 0, the result would be
        ' FromArgb(212, 212, 0), a yellow, so all three assignments must change together.
        tColor = 212

        ' Only the exact text "1" in Form60's isOn switches to the dark highlight; any other text
        ' keeps 212. The flag is read at the moment this runs, so it must already hold the current
        ' theme before setFavs is called.
        If Form60.isOn.Text = "1" Then
            ' Dark grey, 64 on each channel. Worked example: FromArgb(64, 64, 64) gives an opaque
            ' colour with alpha 255, the same grey for every marked button.
            lColor = 64
            ' In the dark branch, a channel that is not set keeps the 212 from above rather than
            ' 0. With only lColor set to 64, the highlight would be FromArgb(64, 212, 212), a cyan
            ' tint.
            sColor = 64
            ' The dark grey is (64, 64, 64) only once all three lines have run. Every highlight
            ' assignment below reads these values.
            tColor = 64
        End If

        ' Each mark is read with GetSetting from the current user's Visual Basic settings in the
        ' registry, under application "Operation Center x64 Platform" and section "Settings".
        ' These strings must match whatever stores the marks. They are repeated in every block, so
        ' a change has to be made in all 255. When the key is absent the default 0 comes back, so
        ' a button that was never marked is not highlighted. The stored string is compared as a
        ' number with 1, so "1" highlights and "0" does not. A value that cannot be read as a
        ' number raises a conversion error that On Error Resume Next absorbs.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_1", 0) = 1 Then
            ' Every marked button shares this one colour, so no two favourites can be told apart
            ' by colour.
            A001.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' The reset uses the form's own BackColor, not that of any container the button sits
            ' in. It is set explicitly rather than left alone, so a mark removed since the last
            ' call is cleared. Once BackColor is set this way, the button no longer follows later
            ' changes to the form's background by itself.
            A001.BackColor = Me.BackColor
        End If

        ' Each block stands alone and reads the store again, so one call makes 255 reads, one per
        ' button. The blocks do not depend on one another, so their order has no effect on the
        ' result.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_2", 0) = 1 Then
            ' With the light theme, a stored "1" under ASCII_Fav_2 makes A002 FromArgb(212, 212,
            ' 212), a much lighter grey than the dark theme's 64.
            A002.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' GetSetting takes its default as a String, so the 0 passed in every call becomes "0".
            ' An absent ASCII_Fav_2 therefore compares as 0 against 1 and ends up here.
            A002.BackColor = Me.BackColor
        End If

        ' The key number N goes with the control named A followed by N padded to three digits. The
        ' key itself is never padded, so ASCII_Fav_3 goes with A003, not ASCII_Fav_003.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_3", 0) = 1 Then
            ' The stored string is converted to a Double before it is compared with 1, so "01"
            ' under ASCII_Fav_3 also counts as 1 and highlights A003.
            A003.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A stored "2" under ASCII_Fav_3 does not equal 1, so A003 takes this branch. Any
            ' readable number other than 1 counts as no mark.
            A003.BackColor = Me.BackColor
        End If

        ' Comparing a String with the Integer 1 relies on implicit conversion, so these conditions
        ' compile only with Option Strict Off. With Option Strict On, each of them would be
        ' rejected.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_4", 0) = 1 Then
            A004.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A004.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_5", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_5 at "1", A005 gets FromArgb(64, 64, 64).
            A005.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A005.BackColor = Me.BackColor
        End If

        ' "001" under ASCII_Fav_6 converts to the Double 1, so the test passes and A006 is
        ' highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_6", 0) = 1 Then
            A006.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A006.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_7", 0) = 1 Then
            A007.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "-1" under ASCII_Fav_7 is not equal to 1, so A007 is reset to the form background
            ' here.
            A007.BackColor = Me.BackColor
        End If

        ' GetSetting keeps this section under HKEY_CURRENT_USER\Software\VB and VBA Program
        ' Settings, so ASCII_Fav_8 and the other marks are stored separately for each Windows
        ' user.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_8", 0) = 1 Then
            A008.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A008.BackColor = Me.BackColor
        End If

        ' ASCII_Fav_9 is the last single-digit key; it goes with A009, which has two leading
        ' zeros.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_9", 0) = 1 Then
            ' With the light theme and ASCII_Fav_9 equal to "1", A009 becomes FromArgb(212, 212,
            ' 212).
            A009.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An ASCII_Fav_9 that was never written returns "0", so A009 is given the form's
            ' background.
            A009.BackColor = Me.BackColor
        End If

        ' From 10 on, the key has two digits and the name one leading zero: ASCII_Fav_10 goes with
        ' A010.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_10", 0) = 1 Then
            ' "01" stored under ASCII_Fav_10 reads as 1, so A010 receives the highlight grey.
            A010.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A010 is reached through a field of this form. If that control is renamed or removed,
            ' the build fails at this line instead of failing quietly at run time.
            A010.BackColor = Me.BackColor
        End If

        ' After a mark is cleared to "0", ASCII_Fav_11 compares as 0 and A011 goes to the Else
        ' branch.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_11", 0) = 1 Then
            A011.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A011.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_12", 0) = 1 Then
            ' Only one of the two branches runs, so A012 is written once in this call, either with
            ' the grey or with the form colour.
            A012.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A012.BackColor = Me.BackColor
        End If

        ' "10" under ASCII_Fav_13 is ten, not one, so A013 is shown as unmarked.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_13", 0) = 1 Then
            A013.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A013.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_14", 0) = 1 Then
            ' Each highlight builds its Color from the three values fixed before the first block,
            ' so A014 gets the same grey as every other button marked in this call.
            A014.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A014.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_15", 0) = 1 Then
            A015.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' Me.BackColor is read at this assignment, so A015 gets whatever background the form
            ' has at this moment.
            A015.BackColor = Me.BackColor
        End If

        ' An absent ASCII_Fav_16 yields the default "0", which sends A016 to the reset.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_16", 0) = 1 Then
            A016.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A016.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_17", 0) = 1 Then
            ' "01" at ASCII_Fav_17 converts to 1, giving A017 the highlight grey.
            A017.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A017.BackColor = Me.BackColor
        End If

        ' Registry value names are not case-sensitive, so a mark written as ascii_fav_18 is the
        ' same value this line reads for A018.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_18", 0) = 1 Then
            A018.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A018.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_19", 0) = 1 Then
            ' With the dark flag on and "1" under ASCII_Fav_19, A019 gets FromArgb(64, 64, 64).
            A019.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A019.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_20", 0) = 1 Then
            ' If the A020 field held Nothing here, the error would be absorbed and the block for
            ' ASCII_Fav_21 would still run.
            A020.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A020.BackColor = Me.BackColor
        End If

        ' "-1" at ASCII_Fav_21 is not equal to 1, so A021 is reset.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_21", 0) = 1 Then
            A021.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A021.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_22", 0) = 1 Then
            ' With the light theme and ASCII_Fav_22 at "1", A022 becomes FromArgb(212, 212, 212),
            ' which is opaque.
            A022.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A022.BackColor = Me.BackColor
        End If

        ' A "0" left under ASCII_Fav_23 by a removed mark sends A023 to Me.BackColor.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_23", 0) = 1 Then
            A023.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A023.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_24", 0) = 1 Then
            ' "001" under ASCII_Fav_24 is read as 1, so A024 is highlighted too.
            A024.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A024.BackColor = Me.BackColor
        End If

        ' An absent ASCII_Fav_25 gives "0" by default, and A025 is set to the form's background.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_25", 0) = 1 Then
            A025.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A025.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_26", 0) = 1 Then
            ' With the dark flag on, a "1" at ASCII_Fav_26 gives A026 the 64 grey.
            A026.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A026.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_27", 0) = 1 Then
            A027.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "10" under ASCII_Fav_27 is not 1, so A027 takes this reset.
            A027.BackColor = Me.BackColor
        End If

        ' Only BackColor is set, so the text colour of A028 stays whatever it already was, on the
        ' 212 grey and on the 64 grey alike.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_28", 0) = 1 Then
            A028.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A028.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_29", 0) = 1 Then
            ' With the light theme and ASCII_Fav_29 at "1", A029 becomes FromArgb(212, 212, 212).
            A029.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A029.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_30", 0) = 1 Then
            A030.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_30 holding "0" after a mark is removed brings A030 back to the form
            ' colour.
            A030.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_31", 0) = 1 Then
            ' "01" under ASCII_Fav_31 converts to 1, so A031 is highlighted.
            A031.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A031.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_32", 0) = 1 Then
            A032.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "2" under ASCII_Fav_32 fails the test, so A032 is shown like a button that was never
            ' marked.
            A032.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_33", 0) = 1 Then
            ' With the dark flag set and "1" at ASCII_Fav_33, A033 becomes FromArgb(64, 64, 64).
            A033.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A033.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_34", 0) = 1 Then
            A034.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An ASCII_Fav_34 that is missing returns "0", so A034 falls to this line.
            A034.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_35", 0) = 1 Then
            ' With the light theme and ASCII_Fav_35 at "1", A035 gets FromArgb(212, 212, 212).
            A035.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A035.BackColor = Me.BackColor
        End If

        ' The converted value must equal 1 exactly, so "1" and "01" under ASCII_Fav_36 both
        ' highlight A036, while any other readable number resets it.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_36", 0) = 1 Then
            A036.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A036.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_37", 0) = 1 Then
            A037.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "-1" stored under ASCII_Fav_37 is not 1, so A037 is reset here.
            A037.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_38", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_38 at "1", A038 receives the 64 grey.
            A038.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A038.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_39", 0) = 1 Then
            A039.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A never-written ASCII_Fav_39 reads as "0", so A039 gets the form background.
            A039.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_40", 0) = 1 Then
            ' With the light theme and "1" at ASCII_Fav_40, A040 becomes FromArgb(212, 212, 212).
            A040.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A040.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_41", 0) = 1 Then
            A041.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_41 cleared to "0" sends A041 here, which undoes any earlier highlight.
            A041.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_42", 0) = 1 Then
            ' "001" under ASCII_Fav_42 converts to 1, so A042 is highlighted.
            A042.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A042.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_43", 0) = 1 Then
            A043.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "11" at ASCII_Fav_43 is eleven, not one, so A043 is reset.
            A043.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_44", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_44 at "1", A044 becomes FromArgb(64, 64, 64).
            A044.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A044.BackColor = Me.BackColor
        End If

        ' The marks live under the current user's registry hive, so another Windows account sees
        ' its own ASCII_Fav_45, or none, for A045.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_45", 0) = 1 Then
            A045.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A045.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_46", 0) = 1 Then
            ' With the light theme and "1" under ASCII_Fav_46, A046 gets FromArgb(212, 212, 212).
            A046.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A046.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_47", 0) = 1 Then
            A047.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_47 gives "0", so A047 takes the form colour.
            A047.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_48", 0) = 1 Then
            ' "01" at ASCII_Fav_48 is read as 1, so A048 is highlighted.
            A048.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A048.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_49", 0) = 1 Then
            A049.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "2" under ASCII_Fav_49 is not equal to 1, so A049 is reset.
            A049.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_50", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_50 at "1", A050 gets FromArgb(64, 64, 64).
            A050.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A050.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_51", 0) = 1 Then
            A051.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" at ASCII_Fav_51 left by a removed mark puts A051 back on the form background.
            A051.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_52", 0) = 1 Then
            ' With the light theme and ASCII_Fav_52 at "1", A052 becomes FromArgb(212, 212, 212).
            A052.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A052.BackColor = Me.BackColor
        End If

        ' The grey is not rechecked against Form60 in each block. A053 uses the values chosen at
        ' the top, even if isOn has changed since then.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_53", 0) = 1 Then
            A053.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A053.BackColor = Me.BackColor
        End If

        ' "001" stored under ASCII_Fav_54 converts to 1, so A054 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_54", 0) = 1 Then
            A054.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A054.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_55", 0) = 1 Then
            A055.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "10" under ASCII_Fav_55 fails the equality, so A055 is reset here.
            A055.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_56", 0) = 1 Then
            ' With the dark flag set and "1" at ASCII_Fav_56, A056 becomes FromArgb(64, 64, 64).
            A056.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A056.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_57", 0) = 1 Then
            A057.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An ASCII_Fav_57 that was never saved reads as "0", so A057 lands here.
            A057.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_58", 0) = 1 Then
            ' With the light theme and ASCII_Fav_58 at "1", A058 gets FromArgb(212, 212, 212).
            A058.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A058.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_59", 0) = 1 Then
            A059.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_59 reset to "0" gives A059 the form's background again.
            A059.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_60", 0) = 1 Then
            ' "01" at ASCII_Fav_60 equals 1 once converted, so A060 is highlighted.
            A060.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A060.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_61", 0) = 1 Then
            A061.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "-1" under ASCII_Fav_61 does not equal 1, so A061 is reset.
            A061.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_62", 0) = 1 Then
            ' With the dark flag on and "1" under ASCII_Fav_62, A062 gets the 64 grey.
            A062.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A062.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_63", 0) = 1 Then
            A063.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_63 defaults to "0", so A063 takes Me.BackColor.
            A063.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_64", 0) = 1 Then
            ' With the light theme and ASCII_Fav_64 at "1", A064 becomes FromArgb(212, 212, 212).
            A064.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A064.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_65", 0) = 1 Then
            A065.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_65 holding "0" after a mark is removed sends A065 to the form colour.
            A065.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_66", 0) = 1 Then
            ' "001" under ASCII_Fav_66 is read as 1, so A066 is highlighted.
            A066.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A066.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_67", 0) = 1 Then
            A067.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "2" at ASCII_Fav_67 is not 1, so A067 is reset here.
            A067.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_68", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_68 at "1", A068 gets FromArgb(64, 64, 64).
            A068.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A068.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_69", 0) = 1 Then
            A069.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A never-written ASCII_Fav_69 returns "0", so A069 gets the form background.
            A069.BackColor = Me.BackColor
        End If

        ' Color is a structure, so each FromArgb call yields a separate value. Giving A070 a
        ' colour here has no effect on any other button.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_70", 0) = 1 Then
            A070.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A070.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_71", 0) = 1 Then
            A071.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" under ASCII_Fav_71 from a cleared mark brings A071 back to the form colour.
            A071.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_72", 0) = 1 Then
            ' "01" stored at ASCII_Fav_72 converts to 1, so A072 is highlighted.
            A072.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A072.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_73", 0) = 1 Then
            A073.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "11" under ASCII_Fav_73 is eleven, so A073 is reset.
            A073.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_74", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_74 at "1", A074 becomes FromArgb(64, 64, 64).
            A074.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A074.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_75", 0) = 1 Then
            A075.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_75 yields "0", so A075 takes the form's background.
            A075.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_76", 0) = 1 Then
            ' With the light theme and "1" under ASCII_Fav_76, A076 gets FromArgb(212, 212, 212).
            A076.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A076.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_77", 0) = 1 Then
            A077.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_77 cleared to "0" puts A077 on this reset.
            A077.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_78", 0) = 1 Then
            ' "001" at ASCII_Fav_78 converts to 1, so A078 is highlighted.
            A078.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A078.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_79", 0) = 1 Then
            A079.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "-1" under ASCII_Fav_79 fails the test, so A079 is reset here.
            A079.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_80", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_80 at "1", A080 receives FromArgb(64, 64, 64).
            A080.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A080.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_81", 0) = 1 Then
            A081.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A missing ASCII_Fav_81 reads as "0", so A081 gets Me.BackColor.
            A081.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_82", 0) = 1 Then
            ' With the light theme and ASCII_Fav_82 at "1", A082 becomes FromArgb(212, 212, 212).
            A082.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A082.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_83", 0) = 1 Then
            A083.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" under ASCII_Fav_83 sends A083 to the form colour and clears any earlier grey.
            A083.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_84", 0) = 1 Then
            ' "01" under ASCII_Fav_84 is read as 1, so A084 is highlighted.
            A084.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A084.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_85", 0) = 1 Then
            A085.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "10" at ASCII_Fav_85 is not 1, so A085 is reset.
            A085.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_86", 0) = 1 Then
            ' With the dark flag set and "1" under ASCII_Fav_86, A086 gets FromArgb(64, 64, 64).
            A086.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A086.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_87", 0) = 1 Then
            A087.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An ASCII_Fav_87 that was never saved returns "0", so A087 lands here.
            A087.BackColor = Me.BackColor
        End If

        ' FromArgb takes red, green and blue in that order, so lColor is red, sColor green and
        ' tColor blue for A088, as for every button.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_88", 0) = 1 Then
            A088.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A088.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_89", 0) = 1 Then
            A089.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_89 at "0" after a removed mark brings A089 back to the form's background.
            A089.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_90", 0) = 1 Then
            ' "001" at ASCII_Fav_90 converts to 1, so A090 is highlighted.
            A090.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A090.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_91", 0) = 1 Then
            A091.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "2" under ASCII_Fav_91 does not equal 1, so A091 is reset here.
            A091.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_92", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_92 at "1", A092 gets the 64 grey.
            A092.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A092.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_93", 0) = 1 Then
            A093.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_93 gives "0", so A093 takes Me.BackColor.
            A093.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_94", 0) = 1 Then
            ' With the light theme and "1" at ASCII_Fav_94, A094 becomes FromArgb(212, 212, 212).
            A094.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A094.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_95", 0) = 1 Then
            A095.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_95 cleared to "0" sends A095 to this reset.
            A095.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_96", 0) = 1 Then
            ' "01" under ASCII_Fav_96 converts to 1, so A096 is highlighted.
            A096.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A096.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_97", 0) = 1 Then
            A097.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "-1" at ASCII_Fav_97 is not 1, so A097 is reset.
            A097.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_98", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_98 at "1", A098 gets FromArgb(64, 64, 64).
            A098.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A098.BackColor = Me.BackColor
        End If

        ' ASCII_Fav_99 goes with A099, the last name that needs a leading zero.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_99", 0) = 1 Then
            ' With the light theme and ASCII_Fav_99 at "1", A099 becomes FromArgb(212, 212, 212).
            A099.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A never-written ASCII_Fav_99 returns "0", so A099 gets the form background.
            A099.BackColor = Me.BackColor
        End If

        ' From 100 on, the key number and the name match digit for digit: ASCII_Fav_100 goes with
        ' A100, with no padding.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_100", 0) = 1 Then
            ' "001" under ASCII_Fav_100 converts to 1, so A100 is highlighted.
            A100.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "10" at ASCII_Fav_100 is ten, so A100 is reset here, even though the key number
            ' itself has three digits.
            A100.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_101", 0) = 1 Then
            ' With the dark flag and "1" under ASCII_Fav_101, A101 becomes FromArgb(64, 64, 64).
            A101.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_101 yields "0", so A101 gets Me.BackColor.
            A101.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_102", 0) = 1 Then
            ' With the light theme and ASCII_Fav_102 at "1", A102 gets FromArgb(212, 212, 212).
            A102.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A102.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_103", 0) = 1 Then
            A103.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_103 holding "0" after a mark is removed puts A103 back on the form colour.
            A103.BackColor = Me.BackColor
        End If

        ' "01" at ASCII_Fav_104 reads as 1, so A104 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_104", 0) = 1 Then
            A104.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A104.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_105", 0) = 1 Then
            A105.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "2" under ASCII_Fav_105 is not 1, so A105 is reset.
            A105.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_106", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_106 at "1", A106 gets the 64 grey.
            A106.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A106.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_107", 0) = 1 Then
            A107.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A missing ASCII_Fav_107 reads as "0", so A107 lands here.
            A107.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_108", 0) = 1 Then
            ' With the light theme and "1" at ASCII_Fav_108, A108 becomes FromArgb(212, 212, 212).
            A108.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A108.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_109", 0) = 1 Then
            A109.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" under ASCII_Fav_109 from a cleared mark gives A109 the form background.
            A109.BackColor = Me.BackColor
        End If

        ' "001" under ASCII_Fav_110 converts to 1, so A110 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_110", 0) = 1 Then
            A110.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A110.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_111", 0) = 1 Then
            A111.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "11" at ASCII_Fav_111 is eleven, so A111 is reset here.
            A111.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_112", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_112 at "1", A112 becomes FromArgb(64, 64, 64).
            A112.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A112.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_113", 0) = 1 Then
            A113.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An ASCII_Fav_113 that was never saved returns "0", so A113 takes Me.BackColor.
            A113.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_114", 0) = 1 Then
            ' With the light theme and ASCII_Fav_114 at "1", A114 gets FromArgb(212, 212, 212).
            A114.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A114.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_115", 0) = 1 Then
            A115.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_115 cleared to "0" sends A115 to the form colour.
            A115.BackColor = Me.BackColor
        End If

        ' "01" stored under ASCII_Fav_116 is read as 1, so A116 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_116", 0) = 1 Then
            A116.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A116.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_117", 0) = 1 Then
            A117.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "-1" under ASCII_Fav_117 does not equal 1, so A117 is reset.
            A117.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_118", 0) = 1 Then
            ' With the dark flag set and "1" at ASCII_Fav_118, A118 gets FromArgb(64, 64, 64).
            A118.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A118.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_119", 0) = 1 Then
            A119.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_119 gives "0", so A119 gets the form's background.
            A119.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_120", 0) = 1 Then
            ' If the form's own BackColor is (212, 212, 212), a marked A120 and an unmarked one
            ' look the same in the light theme, because both branches then give that grey.
            A120.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A120.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_121", 0) = 1 Then
            A121.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" at ASCII_Fav_121 left by a removed mark sends A121 here.
            A121.BackColor = Me.BackColor
        End If

        ' "001" under ASCII_Fav_122 converts to 1, so A122 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_122", 0) = 1 Then
            A122.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A122.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_123", 0) = 1 Then
            A123.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "10" at ASCII_Fav_123 is not 1, so A123 is reset.
            A123.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_124", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_124 at "1", A124 gets the 64 grey.
            A124.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A124.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_125", 0) = 1 Then
            A125.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A never-written ASCII_Fav_125 returns "0", so A125 takes Me.BackColor.
            A125.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_126", 0) = 1 Then
            ' With the light theme and "1" under ASCII_Fav_126, A126 becomes FromArgb(212, 212,
            ' 212).
            A126.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A126.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_127", 0) = 1 Then
            A127.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_127 at "0" puts A127 back on the form colour.
            A127.BackColor = Me.BackColor
        End If

        ' "01" at ASCII_Fav_128 converts to 1, so A128 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_128", 0) = 1 Then
            A128.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A128.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_129", 0) = 1 Then
            A129.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "2" under ASCII_Fav_129 fails the test, so A129 is reset here.
            A129.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_130", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_130 at "1", A130 becomes FromArgb(64, 64, 64).
            A130.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A130.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_131", 0) = 1 Then
            A131.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_131 yields "0", so A131 gets the form background.
            A131.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_132", 0) = 1 Then
            ' With the light theme and ASCII_Fav_132 at "1", A132 gets FromArgb(212, 212, 212).
            A132.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A132.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_133", 0) = 1 Then
            A133.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" under ASCII_Fav_133 sends A133 to Me.BackColor and clears any earlier
            ' highlight.
            A133.BackColor = Me.BackColor
        End If

        ' "001" at ASCII_Fav_134 is read as 1, so A134 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_134", 0) = 1 Then
            A134.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A134.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_135", 0) = 1 Then
            A135.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "-1" under ASCII_Fav_135 is not 1, so A135 is reset.
            A135.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_136", 0) = 1 Then
            ' With the dark flag and "1" at ASCII_Fav_136, A136 gets FromArgb(64, 64, 64).
            A136.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A136.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_137", 0) = 1 Then
            A137.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A missing ASCII_Fav_137 reads as "0", so A137 lands here.
            A137.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_138", 0) = 1 Then
            ' With the light theme and ASCII_Fav_138 at "1", A138 becomes FromArgb(212, 212, 212).
            A138.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A138.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_139", 0) = 1 Then
            A139.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_139 cleared to "0" gives A139 the form's background.
            A139.BackColor = Me.BackColor
        End If

        ' "01" under ASCII_Fav_140 converts to 1, so A140 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_140", 0) = 1 Then
            A140.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A140.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_141", 0) = 1 Then
            A141.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "11" at ASCII_Fav_141 is eleven, so A141 is reset here.
            A141.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_142", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_142 at "1", A142 gets the 64 grey.
            A142.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A142.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_143", 0) = 1 Then
            A143.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An ASCII_Fav_143 that was never saved returns "0", so A143 takes Me.BackColor.
            A143.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_144", 0) = 1 Then
            ' With the light theme and "1" under ASCII_Fav_144, A144 becomes FromArgb(212, 212,
            ' 212).
            A144.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A144.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_145", 0) = 1 Then
            A145.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" at ASCII_Fav_145 from a cleared mark sends A145 to the form colour.
            A145.BackColor = Me.BackColor
        End If

        ' "001" under ASCII_Fav_146 converts to 1, so A146 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_146", 0) = 1 Then
            A146.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A146.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_147", 0) = 1 Then
            A147.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "10" at ASCII_Fav_147 fails the equality, so A147 is reset.
            A147.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_148", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_148 at "1", A148 becomes FromArgb(64, 64, 64).
            A148.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A148.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_149", 0) = 1 Then
            A149.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_149 gives "0", so A149 gets the form background.
            A149.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_150", 0) = 1 Then
            ' With the light theme and ASCII_Fav_150 at "1", A150 gets FromArgb(212, 212, 212).
            A150.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A150.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_151", 0) = 1 Then
            A151.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_151 at "0" after a removed mark puts A151 back on Me.BackColor.
            A151.BackColor = Me.BackColor
        End If

        ' "01" at ASCII_Fav_152 is read as 1, so A152 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_152", 0) = 1 Then
            A152.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A152.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_153", 0) = 1 Then
            A153.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "2" under ASCII_Fav_153 is not 1, so A153 is reset here.
            A153.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_154", 0) = 1 Then
            ' With the dark flag set and "1" under ASCII_Fav_154, A154 gets FromArgb(64, 64, 64).
            A154.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A154.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_155", 0) = 1 Then
            A155.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A never-written ASCII_Fav_155 returns "0", so A155 takes the form colour.
            A155.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_156", 0) = 1 Then
            ' With the light theme and ASCII_Fav_156 at "1", A156 becomes FromArgb(212, 212, 212).
            A156.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A156.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_157", 0) = 1 Then
            A157.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" under ASCII_Fav_157 sends A157 to this reset.
            A157.BackColor = Me.BackColor
        End If

        ' "001" at ASCII_Fav_158 converts to 1, so A158 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_158", 0) = 1 Then
            A158.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A158.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_159", 0) = 1 Then
            A159.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "-1" under ASCII_Fav_159 does not equal 1, so A159 is reset.
            A159.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_160", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_160 at "1", A160 gets the 64 grey.
            A160.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A160.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_161", 0) = 1 Then
            A161.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_161 yields "0", so A161 gets Me.BackColor.
            A161.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_162", 0) = 1 Then
            ' With the light theme and "1" at ASCII_Fav_162, A162 becomes FromArgb(212, 212, 212).
            A162.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A162.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_163", 0) = 1 Then
            A163.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_163 cleared to "0" brings A163 back to the form's background.
            A163.BackColor = Me.BackColor
        End If

        ' "01" under ASCII_Fav_164 converts to 1, so A164 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_164", 0) = 1 Then
            A164.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A164.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_165", 0) = 1 Then
            A165.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "11" at ASCII_Fav_165 is eleven, so A165 is reset here.
            A165.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_166", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_166 at "1", A166 becomes FromArgb(64, 64, 64).
            A166.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A166.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_167", 0) = 1 Then
            A167.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A missing ASCII_Fav_167 reads as "0", so A167 takes the form colour.
            A167.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_168", 0) = 1 Then
            ' With the light theme and ASCII_Fav_168 at "1", A168 gets FromArgb(212, 212, 212).
            A168.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A168.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_169", 0) = 1 Then
            A169.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" at ASCII_Fav_169 left by a removed mark sends A169 here.
            A169.BackColor = Me.BackColor
        End If

        ' "001" at ASCII_Fav_170 is read as 1, so A170 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_170", 0) = 1 Then
            A170.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A170.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_171", 0) = 1 Then
            A171.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "10" under ASCII_Fav_171 is not 1, so A171 is reset.
            A171.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_172", 0) = 1 Then
            ' With the dark flag and "1" under ASCII_Fav_172, A172 gets FromArgb(64, 64, 64).
            A172.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A172.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_173", 0) = 1 Then
            A173.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An ASCII_Fav_173 that was never saved returns "0", so A173 gets the form background.
            A173.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_174", 0) = 1 Then
            ' With the light theme and ASCII_Fav_174 at "1", A174 becomes FromArgb(212, 212, 212).
            A174.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A174.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_175", 0) = 1 Then
            A175.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_175 at "0" sends A175 to Me.BackColor.
            A175.BackColor = Me.BackColor
        End If

        ' "01" at ASCII_Fav_176 converts to 1, so A176 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_176", 0) = 1 Then
            A176.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A176.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_177", 0) = 1 Then
            A177.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "2" under ASCII_Fav_177 fails the test, so A177 is reset here.
            A177.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_178", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_178 at "1", A178 gets the 64 grey.
            A178.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A178.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_179", 0) = 1 Then
            A179.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_179 gives "0", so A179 takes the form colour.
            A179.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_180", 0) = 1 Then
            A180.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An unmarked A180 is written here even when it already shows the form colour. Writing
            ' the same colour again leaves its look unchanged.
            A180.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_181", 0) = 1 Then
            A181.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" under ASCII_Fav_181 from a cleared mark puts A181 back on the form's
            ' background.
            A181.BackColor = Me.BackColor
        End If

        ' "001" under ASCII_Fav_182 converts to 1, so A182 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_182", 0) = 1 Then
            A182.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A182.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_183", 0) = 1 Then
            A183.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "-1" at ASCII_Fav_183 is not 1, so A183 is reset.
            A183.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_184", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_184 at "1", A184 becomes FromArgb(64, 64, 64).
            A184.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A184.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_185", 0) = 1 Then
            A185.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A never-written ASCII_Fav_185 returns "0", so A185 gets Me.BackColor.
            A185.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_186", 0) = 1 Then
            ' With the light theme and "1" at ASCII_Fav_186, A186 gets FromArgb(212, 212, 212).
            A186.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A186.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_187", 0) = 1 Then
            A187.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_187 cleared to "0" sends A187 to this reset.
            A187.BackColor = Me.BackColor
        End If

        ' "01" under ASCII_Fav_188 is read as 1, so A188 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_188", 0) = 1 Then
            A188.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A188.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_189", 0) = 1 Then
            A189.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "11" at ASCII_Fav_189 is eleven, so A189 is reset here.
            A189.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_190", 0) = 1 Then
            ' With the dark flag set and "1" under ASCII_Fav_190, A190 becomes FromArgb(64, 64,
            ' 64).
            A190.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A190.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_191", 0) = 1 Then
            A191.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_191 yields "0", so A191 gets the form background.
            A191.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_192", 0) = 1 Then
            ' With the light theme and ASCII_Fav_192 at "1", A192 gets FromArgb(212, 212, 212).
            A192.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A192.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_193", 0) = 1 Then
            A193.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" at ASCII_Fav_193 brings A193 back to the form colour.
            A193.BackColor = Me.BackColor
        End If

        ' "001" at ASCII_Fav_194 converts to 1, so A194 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_194", 0) = 1 Then
            A194.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A194.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_195", 0) = 1 Then
            A195.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "10" under ASCII_Fav_195 is not 1, so A195 is reset.
            A195.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_196", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_196 at "1", A196 gets the 64 grey.
            A196.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A196.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_197", 0) = 1 Then
            A197.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A missing ASCII_Fav_197 reads as "0", so A197 takes Me.BackColor.
            A197.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_198", 0) = 1 Then
            ' With the light theme and "1" under ASCII_Fav_198, A198 becomes FromArgb(212, 212,
            ' 212).
            A198.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A198.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_199", 0) = 1 Then
            A199.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_199 at "0" after a removed mark sends A199 to the form's background.
            A199.BackColor = Me.BackColor
        End If

        ' "01" at ASCII_Fav_200 converts to 1, so A200 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_200", 0) = 1 Then
            A200.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A200.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_201", 0) = 1 Then
            A201.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "2" under ASCII_Fav_201 does not equal 1, so A201 is reset here.
            A201.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_202", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_202 at "1", A202 becomes FromArgb(64, 64, 64).
            A202.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A202.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_203", 0) = 1 Then
            A203.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An ASCII_Fav_203 that was never saved returns "0", so A203 gets the form colour.
            A203.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_204", 0) = 1 Then
            ' With the light theme and ASCII_Fav_204 at "1", A204 gets FromArgb(212, 212, 212).
            A204.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A204.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_205", 0) = 1 Then
            A205.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" under ASCII_Fav_205 from a cleared mark sends A205 here.
            A205.BackColor = Me.BackColor
        End If

        ' "001" under ASCII_Fav_206 is read as 1, so A206 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_206", 0) = 1 Then
            A206.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A206.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_207", 0) = 1 Then
            A207.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "-1" at ASCII_Fav_207 fails the test, so A207 is reset.
            A207.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_208", 0) = 1 Then
            ' With the dark flag and "1" at ASCII_Fav_208, A208 gets FromArgb(64, 64, 64).
            A208.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A208.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_209", 0) = 1 Then
            A209.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_209 gives "0", so A209 takes Me.BackColor.
            A209.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_210", 0) = 1 Then
            ' With the light theme and ASCII_Fav_210 at "1", A210 becomes FromArgb(212, 212, 212).
            A210.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A210.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_211", 0) = 1 Then
            A211.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_211 cleared to "0" brings A211 back to the form background.
            A211.BackColor = Me.BackColor
        End If

        ' "01" under ASCII_Fav_212 converts to 1, so A212 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_212", 0) = 1 Then
            A212.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A212.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_213", 0) = 1 Then
            A213.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "11" at ASCII_Fav_213 is eleven, so A213 is reset here.
            A213.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_214", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_214 at "1", A214 gets the 64 grey.
            A214.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A214.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_215", 0) = 1 Then
            A215.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A never-written ASCII_Fav_215 returns "0", so A215 gets the form colour.
            A215.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_216", 0) = 1 Then
            ' With the light theme and "1" at ASCII_Fav_216, A216 becomes FromArgb(212, 212, 212).
            A216.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A216.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_217", 0) = 1 Then
            A217.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" at ASCII_Fav_217 sends A217 to Me.BackColor and clears any earlier highlight.
            A217.BackColor = Me.BackColor
        End If

        ' "001" at ASCII_Fav_218 converts to 1, so A218 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_218", 0) = 1 Then
            A218.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A218.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_219", 0) = 1 Then
            A219.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "10" under ASCII_Fav_219 is not 1, so A219 is reset.
            A219.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_220", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_220 at "1", A220 becomes FromArgb(64, 64, 64).
            A220.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A220.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_221", 0) = 1 Then
            A221.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A missing ASCII_Fav_221 reads as "0", so A221 gets the form's background.
            A221.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_222", 0) = 1 Then
            ' With the light theme and ASCII_Fav_222 at "1", A222 gets FromArgb(212, 212, 212).
            A222.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A222.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_223", 0) = 1 Then
            A223.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_223 at "0" sends A223 to this reset.
            A223.BackColor = Me.BackColor
        End If

        ' "01" at ASCII_Fav_224 is read as 1, so A224 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_224", 0) = 1 Then
            A224.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A224.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_225", 0) = 1 Then
            A225.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "2" under ASCII_Fav_225 is not 1, so A225 is reset here.
            A225.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_226", 0) = 1 Then
            ' With the dark flag set and "1" under ASCII_Fav_226, A226 gets FromArgb(64, 64, 64).
            A226.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A226.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_227", 0) = 1 Then
            A227.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_227 yields "0", so A227 takes the form colour.
            A227.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_228", 0) = 1 Then
            ' With the light theme and ASCII_Fav_228 at "1", A228 becomes FromArgb(212, 212, 212).
            A228.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A228.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_229", 0) = 1 Then
            A229.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" under ASCII_Fav_229 left by a removed mark gives A229 the form background.
            A229.BackColor = Me.BackColor
        End If

        ' "001" under ASCII_Fav_230 converts to 1, so A230 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_230", 0) = 1 Then
            A230.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A230.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_231", 0) = 1 Then
            A231.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "-1" at ASCII_Fav_231 does not equal 1, so A231 is reset.
            A231.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_232", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_232 at "1", A232 gets the 64 grey.
            A232.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A232.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_233", 0) = 1 Then
            A233.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An ASCII_Fav_233 that was never saved returns "0", so A233 gets Me.BackColor.
            A233.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_234", 0) = 1 Then
            ' With the light theme and "1" under ASCII_Fav_234, A234 becomes FromArgb(212, 212,
            ' 212).
            A234.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A234.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_235", 0) = 1 Then
            A235.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_235 cleared to "0" brings A235 back to the form colour.
            A235.BackColor = Me.BackColor
        End If

        ' "01" at ASCII_Fav_236 converts to 1, so A236 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_236", 0) = 1 Then
            A236.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A236.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_237", 0) = 1 Then
            A237.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "11" under ASCII_Fav_237 is eleven, so A237 is reset here.
            A237.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_238", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_238 at "1", A238 becomes FromArgb(64, 64, 64).
            A238.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A238.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_239", 0) = 1 Then
            A239.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_239 gives "0", so A239 gets the form background.
            A239.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_240", 0) = 1 Then
            ' With the light theme and ASCII_Fav_240 at "1", A240 gets FromArgb(212, 212, 212).
            A240.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A240.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_241", 0) = 1 Then
            A241.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" at ASCII_Fav_241 sends A241 to Me.BackColor.
            A241.BackColor = Me.BackColor
        End If

        ' "001" at ASCII_Fav_242 is read as 1, so A242 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_242", 0) = 1 Then
            A242.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A242.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_243", 0) = 1 Then
            A243.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "10" under ASCII_Fav_243 fails the equality, so A243 is reset.
            A243.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_244", 0) = 1 Then
            ' With the dark flag and "1" at ASCII_Fav_244, A244 gets FromArgb(64, 64, 64).
            A244.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A244.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_245", 0) = 1 Then
            A245.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A missing ASCII_Fav_245 reads as "0", so A245 takes the form colour.
            A245.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_246", 0) = 1 Then
            ' With the light theme and ASCII_Fav_246 at "1", A246 becomes FromArgb(212, 212, 212).
            A246.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A246.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_247", 0) = 1 Then
            A247.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' ASCII_Fav_247 at "0" after a removed mark puts A247 back on the form's background.
            A247.BackColor = Me.BackColor
        End If

        ' "01" under ASCII_Fav_248 converts to 1, so A248 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_248", 0) = 1 Then
            A248.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A248.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_249", 0) = 1 Then
            A249.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' "2" at ASCII_Fav_249 is not 1, so A249 is reset here.
            A249.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_250", 0) = 1 Then
            ' With the dark flag set and ASCII_Fav_250 at "1", A250 gets the 64 grey.
            A250.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A250.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_251", 0) = 1 Then
            A251.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A never-written ASCII_Fav_251 returns "0", so A251 gets Me.BackColor.
            A251.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_252", 0) = 1 Then
            ' With the light theme and "1" under ASCII_Fav_252, A252 becomes FromArgb(212, 212,
            ' 212).
            A252.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A252.BackColor = Me.BackColor
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_253", 0) = 1 Then
            A253.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' A "0" under ASCII_Fav_253 from a cleared mark sends A253 to the form colour.
            A253.BackColor = Me.BackColor
        End If

        ' "001" at ASCII_Fav_254 converts to 1, so A254 is highlighted.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_254", 0) = 1 Then
            A254.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            A254.BackColor = Me.BackColor
        End If

        ' 255 is the last key read. A mark stored under a higher number, or under 0, is never
        ' shown here, because no block reads ASCII_Fav_0 and no A000 is coloured.
        If GetSetting("Operation Center x64 Platform", "Settings", "ASCII_Fav_255", 0) = 1 Then
            ' With the dark flag and ASCII_Fav_255 at "1", A255 gets FromArgb(64, 64, 64), the
            ' same grey as each other button marked in this call.
            A255.BackColor = Color.FromArgb(lColor, sColor, tColor)
        Else
            ' An absent ASCII_Fav_255 yields "0", so A255 gets the form background. This is the
            ' last write the method makes.
            A255.BackColor = Me.BackColor
        End If

    End Sub

End Class
