' Three button handlers switch the device between normal, vibrate and silent sound settings by
' writing fixed values into keys under ControlPanel in the current user's registry. Each handler
' visits the same keys in the same order: the Volume ringer and volume levels, the IM_Vibrate and
' RingTone0 sounds, the Ring category's InitVol, the Volume Key value and the ShellOverrides Mode.
' The public myRegistry field is reassigned for each key in turn, so it refers only to the most
' recently opened one.
Imports System.Windows.Forms
Imports Microsoft.Win32


Public Class Test
    Public myRegistry As Microsoft.Win32.RegistryKey
    Private Sub cmdNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNormal.Click
        'all sound on
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Volume", True)
        ' &HFFFFFFFF is the Integer -1, so both are written as the DWORD 0xFFFFFFFF.
        myRegistry.SetValue("Ringer", &HFFFFFFFF, RegistryValueKind.DWord)
        myRegistry.SetValue("Volume", &HFFFFFFFF, RegistryValueKind.DWord)
        'sms on
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Sounds\IM_Vibrate", True)
        myRegistry.SetValue("Sound", "*vibrate*")
        'phone on
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Sounds\RingTone0", True)
        ' Restores the ring tone from the SavedSound value of the same key. Neither other handler
        ' writes SavedSound, so the restored tone is whatever that value already held. If it is
        ' absent, GetValue returns Nothing and SetValue throws out of this handler, which has no
        ' Try.
        myRegistry.SetValue("Sound", myRegistry.GetValue("SavedSound"))
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\SoundCategories\Ring", True)
        myRegistry.SetValue("InitVol", 5, RegistryValueKind.DWord)
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Volume", True)
        myRegistry.SetValue("Key", 10000, RegistryValueKind.DWord)
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Notifications\ShellOverrides", True)
        ' Mode is 0 here, 1 in the vibrate handler and 2 in the silent one. An Integer written
        ' with no kind given is stored as a DWORD.
        myRegistry.SetValue("Mode", 0)
        myRegistry.Close()
    End Sub

    Private Sub cmdVibrate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVibrate.Click
        'phone off
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Volume", True)
        myRegistry.SetValue("Ringer", 0)
        myRegistry.SetValue("Volume", 0)
        'sms off
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Sounds\IM_Vibrate", True)
        myRegistry.SetValue("Sound", "*vibrate*")
        'phone disable
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Sounds\RingTone0", True)
        myRegistry.SetValue("Sound", "*vibrate*")
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\SoundCategories\Ring", True)
        myRegistry.SetValue("InitVol", 0, RegistryValueKind.DWord)
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Volume", True)
        myRegistry.SetValue("Key", 0)
        ' Screen is zeroed only by the vibrate and silent handlers; the normal handler leaves it
        ' as it was.
        myRegistry.SetValue("Screen", 0)
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Notifications\ShellOverrides", True)
        myRegistry.SetValue("Mode", 1)
        myRegistry.Close()
    End Sub

    Private Sub cmdSilence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSilence.Click
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Volume", True)
        myRegistry.SetValue("Ringer", 0)
        myRegistry.SetValue("Volume", 0)
        'disable sms
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Sounds\IM_Vibrate", True)
        ' Apart from this "*none*" sound, its RingTone0 twin and Mode 2, this handler writes
        ' exactly what the vibrate handler writes.
        myRegistry.SetValue("Sound", "*none*")
        'phone disable
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Sounds\RingTone0", True)
        myRegistry.SetValue("Sound", "*none*")
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\SoundCategories\Ring", True)
        myRegistry.SetValue("InitVol", 0, RegistryValueKind.DWord)
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Volume", True)
        myRegistry.SetValue("Key", 0)
        myRegistry.SetValue("Screen", 0)
        myRegistry = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("ControlPanel\Notifications\ShellOverrides", True)
        myRegistry.SetValue("Mode", 2)
        myRegistry.Close()
    End Sub
End Class
