' Lets the user set favourite groups A to D, skip and lock on several channels at once through six
' three-state check boxes. The caller fills Channel with an array of one channel type before the
' form loads. The Load handler walks neighbouring pairs of that array and marks each box Checked
' or Unchecked when every channel agrees on its bit, or Indeterminate when they differ.
' butSave_Click then writes each box that is not Indeterminate back into every channel's FavByte
' or SkeepLockByte and closes the form. The type of Channel(0) decides which FavByte bits stand
' for the four favourite groups.
Imports welraDex.bribelix

''' <summary>
''' The form's state is the Channel array plus the six check boxes: the Load handler reads the array
''' into the boxes, and the Save handler reads the boxes back into the array.
''' </summary>
Public Class frmChannelMultiEdit
    ''' <summary>
    ''' The channels to edit, set by the caller before the form is shown. The array itself must be
    ''' created as an array of the same channel type as its first element, not as a plain Object()
    ''' holding such items. Both handlers DirectCast the whole array to that type, and the cast
    ''' throws InvalidCastException otherwise, so every element is of one type.
    ''' </summary>
    Friend Channel() As Object
    ''' <summary>
    ''' Sets the starting state of each check box from the selected channels. It compares each
    ''' channel with the one before it, so a box shows Checked or Unchecked only if all channels
    ''' share that bit. A single mismatch anywhere makes the box Indeterminate for good.
    ''' </summary>
    Private Sub frmChannelMultiEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' One "still uniform" flag per box. Once a pair of channels disagrees, the flag turns
        ' False and that box is no longer tested, so a later pair that happens to agree cannot
        ' overwrite its Indeterminate state.
        Dim bolFavA, bolFavB, bolFavC, bolFavD, bolSkip, bolLock As Boolean
        bolFavA = True
        bolFavB = True
        bolFavC = True
        bolFavD = True
        bolSkip = True
        bolLock = True

        ' These stay unassigned until the loop body runs, so they start at CheckState's default
        ' value, Unchecked. With zero or one channel the loop never executes, and every box is
        ' shown Unchecked whatever the channel's bits are.
        Dim valChekFavA, valChekFavB, valChekFavC, valChekFavD, valChekSkip, valChekLock As CheckState
        Dim i As Integer
        ' Starts at 1 because each step compares element i with element i - 1. Example with three
        ' channels: pairs (0,1) and (1,2) are compared, which covers every channel.
        For i = 1 To Channel.Length - 1
            ' Select Case True takes the first Case whose test is True. Only the type of
            ' Channel(0) decides the branch; if it matches none of the three types, nothing is
            ' read and the boxes keep their defaults.
            Select Case True
                Case TypeOf Channel(0) Is LGTV.Channels.Analog_Channel
                    ' The array is re-typed on each pass so that FavByte and SkeepLockByte can be
                    ' read; see the note on Channel for when this cast throws.
                    Dim analogChannels As LGTV.Channels.Analog_Channel() = DirectCast(Channel, LGTV.Channels.Analog_Channel())
                    If bolFavA Then
                        ' VB evaluates this left to right as (bolFavA = x) = y. Since bolFavA is
                        ' True inside this block, that reduces to x = y, so the test asks whether
                        ' channels i - 1 and i agree on bit 1. Example: FavBytes 3 and 1 both have
                        ' bit 1 set, so the test passes and the box follows channel i.
                        If bolFavA = CBool(analogChannels(i - 1).FavByte And 1) = CBool(analogChannels(i).FavByte And 1) Then
                            ' Reaching here means all channels so far agree, so channel i's bit is
                            ' the shared value.
                            If CBool(analogChannels(i).FavByte And 1) Then
                                valChekFavA = CheckState.Checked
                            Else
                                valChekFavA = CheckState.Unchecked
                            End If
                        Else
                            ' A disagreement is final: clearing the flag skips this block for the
                            ' rest of the loop.
                            bolFavA = False
                            valChekFavA = CheckState.Indeterminate
                        End If
                    End If
                    If bolFavB Then
                        If bolFavB = CBool(analogChannels(i - 1).FavByte And 2) = CBool(analogChannels(i).FavByte And 2) Then
                            If CBool(analogChannels(i).FavByte And 2) Then
                                valChekFavB = CheckState.Checked
                            Else
                                valChekFavB = CheckState.Unchecked
                            End If
                        Else
                            bolFavB = False
                            valChekFavB = CheckState.Indeterminate
                        End If
                    End If
                    If bolFavC Then
                        If bolFavC = CBool(analogChannels(i - 1).FavByte And 4) = CBool(analogChannels(i).FavByte And 4) Then
                            If CBool(analogChannels(i).FavByte And 4) Then
                                valChekFavC = CheckState.Checked
                            Else
                                valChekFavC = CheckState.Unchecked
                            End If
                        Else
                            bolFavC = False
                            valChekFavC = CheckState.Indeterminate
                        End If
                    End If
                    If bolFavD Then
                        If bolFavD = CBool(analogChannels(i - 1).FavByte And 8) = CBool(analogChannels(i).FavByte And 8) Then
                            If CBool(analogChannels(i).FavByte And 8) Then
                                valChekFavD = CheckState.Checked
                            Else
                                valChekFavD = CheckState.Unchecked
                            End If
                        Else
                            bolFavD = False
                            valChekFavD = CheckState.Indeterminate
                        End If
                    End If
                    If bolSkip Then
                        ' SkeepLockByte keeps skip in bit 2 and lock in bit 1, and all three
                        ' channel types use the same layout.
                        If bolSkip = CBool(analogChannels(i - 1).SkeepLockByte And 2) = CBool(analogChannels(i).SkeepLockByte And 2) Then
                            If CBool(analogChannels(i).SkeepLockByte And 2) Then
                                valChekSkip = CheckState.Checked
                            Else
                                valChekSkip = CheckState.Unchecked
                            End If
                        Else
                            bolSkip = False
                            valChekSkip = CheckState.Indeterminate
                        End If
                    End If

                    If bolLock Then
                        If bolLock = CBool(analogChannels(i - 1).SkeepLockByte And 1) = CBool(analogChannels(i).SkeepLockByte And 1) Then
                            If CBool(analogChannels(i).SkeepLockByte And 1) Then
                                valChekLock = CheckState.Checked
                            Else
                                valChekLock = CheckState.Unchecked
                            End If
                        Else
                            bolLock = False
                            valChekLock = CheckState.Indeterminate
                        End If
                    End If
                ' Same bit layout as the Analog_Channel branch: favourite groups A to D are
                ' FavByte bits 1, 2, 4 and 8.
                Case TypeOf Channel(0) Is LGTV.Channels.DVBCT_Channel
                    Dim dvbctChannels As LGTV.Channels.DVBCT_Channel() = DirectCast(Channel, LGTV.Channels.DVBCT_Channel())
                    If bolFavA Then
                        If bolFavA = CBool(dvbctChannels(i - 1).FavByte And 1) = CBool(dvbctChannels(i).FavByte And 1) Then
                            If CBool(dvbctChannels(i).FavByte And 1) Then
                                valChekFavA = CheckState.Checked
                            Else
                                valChekFavA = CheckState.Unchecked
                            End If
                        Else
                            bolFavA = False
                            valChekFavA = CheckState.Indeterminate
                        End If
                    End If
                    If bolFavB Then
                        If bolFavB = CBool(dvbctChannels(i - 1).FavByte And 2) = CBool(dvbctChannels(i).FavByte And 2) Then
                            If CBool(dvbctChannels(i).FavByte And 2) Then
                                valChekFavB = CheckState.Checked
                            Else
                                valChekFavB = CheckState.Unchecked
                            End If
                        Else
                            bolFavB = False
                            valChekFavB = CheckState.Indeterminate
                        End If
                    End If
                    If bolFavC Then
                        If bolFavC = CBool(dvbctChannels(i - 1).FavByte And 4) = CBool(dvbctChannels(i).FavByte And 4) Then
                            If CBool(dvbctChannels(i).FavByte And 4) Then
                                valChekFavC = CheckState.Checked
                            Else
                                valChekFavC = CheckState.Unchecked
                            End If
                        Else
                            bolFavC = False
                            valChekFavC = CheckState.Indeterminate
                        End If
                    End If
                    If bolFavD Then
                        If bolFavD = CBool(dvbctChannels(i - 1).FavByte And 8) = CBool(dvbctChannels(i).FavByte And 8) Then
                            If CBool(dvbctChannels(i).FavByte And 8) Then
                                valChekFavD = CheckState.Checked
                            Else
                                valChekFavD = CheckState.Unchecked
                            End If
                        Else
                            bolFavD = False
                            valChekFavD = CheckState.Indeterminate
                        End If
                    End If
                    If bolSkip Then
                        If bolSkip = CBool(dvbctChannels(i - 1).SkeepLockByte And 2) = CBool(dvbctChannels(i).SkeepLockByte And 2) Then
                            If CBool(dvbctChannels(i).SkeepLockByte And 2) Then
                                valChekSkip = CheckState.Checked
                            Else
                                valChekSkip = CheckState.Unchecked
                            End If
                        Else
                            bolSkip = False
                            valChekSkip = CheckState.Indeterminate
                        End If
                    End If

                    If bolLock Then
                        If bolLock = CBool(dvbctChannels(i - 1).SkeepLockByte And 1) = CBool(dvbctChannels(i).SkeepLockByte And 1) Then
                            If CBool(dvbctChannels(i).SkeepLockByte And 1) Then
                                valChekLock = CheckState.Checked
                            Else
                                valChekLock = CheckState.Unchecked
                            End If
                        Else
                            bolLock = False
                            valChekLock = CheckState.Indeterminate
                        End If
                    End If
                ' For DVBS_Channel the favourite groups sit two places higher in FavByte: A to D
                ' are bits 4, 8, 16 and 32. Skip and lock use the same SkeepLockByte bits as the
                ' other types. Any change to this mapping must be made in butSave_Click as well.
                Case TypeOf Channel(0) Is LGTV.Channels.DVBS_Channel
                    Dim dvbsChannels As LGTV.Channels.DVBS_Channel() = DirectCast(Channel, LGTV.Channels.DVBS_Channel())
                    If bolFavA Then
                        ' Bit 4 here is group A, not group C as in the other two branches.
                        ' Example: a FavByte of 4 reads as only group A set for a DVBS_Channel.
                        If bolFavA = CBool(dvbsChannels(i - 1).FavByte And 4) = CBool(dvbsChannels(i).FavByte And 4) Then
                            If CBool(dvbsChannels(i).FavByte And 4) Then
                                valChekFavA = CheckState.Checked
                            Else
                                valChekFavA = CheckState.Unchecked
                            End If
                        Else
                            bolFavA = False
                            valChekFavA = CheckState.Indeterminate
                        End If
                    End If
                    If bolFavB Then
                        If bolFavB = CBool(dvbsChannels(i - 1).FavByte And 8) = CBool(dvbsChannels(i).FavByte And 8) Then
                            If CBool(dvbsChannels(i).FavByte And 8) Then
                                valChekFavB = CheckState.Checked
                            Else
                                valChekFavB = CheckState.Unchecked
                            End If
                        Else
                            bolFavB = False
                            valChekFavB = CheckState.Indeterminate
                        End If
                    End If
                    If bolFavC Then
                        If bolFavC = CBool(dvbsChannels(i - 1).FavByte And 16) = CBool(dvbsChannels(i).FavByte And 16) Then
                            If CBool(dvbsChannels(i).FavByte And 16) Then
                                valChekFavC = CheckState.Checked
                            Else
                                valChekFavC = CheckState.Unchecked
                            End If
                        Else
                            bolFavC = False
                            valChekFavC = CheckState.Indeterminate
                        End If
                    End If
                    If bolFavD Then
                        If bolFavD = CBool(dvbsChannels(i - 1).FavByte And 32) = CBool(dvbsChannels(i).FavByte And 32) Then
                            If CBool(dvbsChannels(i).FavByte And 32) Then
                                valChekFavD = CheckState.Checked
                            Else
                                valChekFavD = CheckState.Unchecked
                            End If
                        Else
                            bolFavD = False
                            valChekFavD = CheckState.Indeterminate
                        End If
                    End If
                    If bolSkip Then
                        If bolSkip = CBool(dvbsChannels(i - 1).SkeepLockByte And 2) = CBool(dvbsChannels(i).SkeepLockByte And 2) Then
                            If CBool(dvbsChannels(i).SkeepLockByte And 2) Then
                                valChekSkip = CheckState.Checked
                            Else
                                valChekSkip = CheckState.Unchecked
                            End If
                        Else
                            bolSkip = False
                            valChekSkip = CheckState.Indeterminate
                        End If
                    End If

                    If bolLock Then
                        If bolLock = CBool(dvbsChannels(i - 1).SkeepLockByte And 1) = CBool(dvbsChannels(i).SkeepLockByte And 1) Then
                            If CBool(dvbsChannels(i).SkeepLockByte And 1) Then
                                valChekLock = CheckState.Checked
                            Else
                                valChekLock = CheckState.Unchecked
                            End If
                        Else
                            bolLock = False
                            valChekLock = CheckState.Indeterminate
                        End If
                    End If
            End Select
        Next
        ' The computed states are applied only after the whole array has been scanned, so each box
        ' is set once.
        chkFavA.CheckState = valChekFavA
        chkFavB.CheckState = valChekFavB
        chkFavC.CheckState = valChekFavC
        chkFavD.CheckState = valChekFavD
        chkSkip.CheckState = valChekSkip
        chkLock.CheckState = valChekLock


    End Sub

    ''' <summary>
    ''' Writes the boxes back to every channel and closes the form. A box left Indeterminate leaves
    ''' each channel's own bit untouched, so mixed values survive. A Checked or Unchecked box forces
    ''' that bit to the same value on all channels. The changes go straight into the objects in
    ''' Channel, which the caller still references.
    ''' </summary>
    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click
        Dim i As Integer
        ' Starts at 0, unlike the Load loop, because every channel is written and no neighbour is
        ' needed.
        For i = 0 To Channel.Length - 1
            Select Case True
                Case TypeOf Channel(0) Is LGTV.Channels.Analog_Channel
                    Dim analogChannels As LGTV.Channels.Analog_Channel() = DirectCast(Channel, LGTV.Channels.Analog_Channel())
                    ' The condition reads the three-state value. The inner line then uses the
                    ' Checked property, which is also True for Indeterminate; that case is
                    ' excluded by this test.
                    If chkFavA.CheckState <> CheckState.Indeterminate Then
                        ' The bit is cleared first; Xor removes it only because the test has just
                        ' confirmed it is set. Example: FavByte 5 with box A Unchecked becomes 5
                        ' Xor 1 = 4 and stays 4. With box A Checked, the next line makes it 4 Or 1
                        ' = 5.
                        If CBool(analogChannels(i).FavByte And 1) Then analogChannels(i).FavByte = analogChannels(i).FavByte Xor 1
                        ' Setting happens after clearing, so the result depends only on the box,
                        ' not on the earlier bit.
                        If chkFavA.Checked Then analogChannels(i).FavByte = analogChannels(i).FavByte Or 1
                    End If
                    If chkFavB.CheckState <> CheckState.Indeterminate Then
                        If CBool(analogChannels(i).FavByte And 2) Then analogChannels(i).FavByte = analogChannels(i).FavByte Xor 2
                        If chkFavB.Checked Then analogChannels(i).FavByte = analogChannels(i).FavByte Or 2
                    End If
                    If chkFavC.CheckState <> CheckState.Indeterminate Then
                        If CBool(analogChannels(i).FavByte And 4) Then analogChannels(i).FavByte = analogChannels(i).FavByte Xor 4
                        If chkFavC.Checked Then analogChannels(i).FavByte = analogChannels(i).FavByte Or 4
                    End If
                    If chkFavD.CheckState <> CheckState.Indeterminate Then
                        If CBool(analogChannels(i).FavByte And 8) Then analogChannels(i).FavByte = analogChannels(i).FavByte Xor 8
                        If chkFavD.Checked Then analogChannels(i).FavByte = analogChannels(i).FavByte Or 8
                    End If

                    If chkSkip.CheckState <> CheckState.Indeterminate Then
                        ' Skip is bit 2 of SkeepLockByte, as in the Load handler, and the
                        ' clear-then-set steps work as they do for the favourite bits.
                        If CBool(analogChannels(i).SkeepLockByte And 2) Then analogChannels(i).SkeepLockByte = analogChannels(i).SkeepLockByte Xor 2
                        If chkSkip.Checked Then analogChannels(i).SkeepLockByte = analogChannels(i).SkeepLockByte Or 2
                    End If

                    If chkLock.CheckState <> CheckState.Indeterminate Then
                        If CBool(analogChannels(i).SkeepLockByte And 1) Then analogChannels(i).SkeepLockByte = analogChannels(i).SkeepLockByte Xor 1
                        If chkLock.Checked Then analogChannels(i).SkeepLockByte = analogChannels(i).SkeepLockByte Or 1
                    End If
                ' Uses the same bits as the analog branch.
                Case TypeOf Channel(0) Is LGTV.Channels.DVBCT_Channel
                    Dim dvbctChannels As LGTV.Channels.DVBCT_Channel() = DirectCast(Channel, LGTV.Channels.DVBCT_Channel())
                    If chkFavA.CheckState <> CheckState.Indeterminate Then
                        If CBool(dvbctChannels(i).FavByte And 1) Then dvbctChannels(i).FavByte = dvbctChannels(i).FavByte Xor 1
                        If chkFavA.Checked Then dvbctChannels(i).FavByte = dvbctChannels(i).FavByte Or 1
                    End If
                    If chkFavB.CheckState <> CheckState.Indeterminate Then
                        If CBool(dvbctChannels(i).FavByte And 2) Then dvbctChannels(i).FavByte = dvbctChannels(i).FavByte Xor 2
                        If chkFavB.Checked Then dvbctChannels(i).FavByte = dvbctChannels(i).FavByte Or 2
                    End If
                    If chkFavC.CheckState <> CheckState.Indeterminate Then
                        If CBool(dvbctChannels(i).FavByte And 4) Then dvbctChannels(i).FavByte = dvbctChannels(i).FavByte Xor 4
                        If chkFavC.Checked Then dvbctChannels(i).FavByte = dvbctChannels(i).FavByte Or 4
                    End If
                    If chkFavD.CheckState <> CheckState.Indeterminate Then
                        If CBool(dvbctChannels(i).FavByte And 8) Then dvbctChannels(i).FavByte = dvbctChannels(i).FavByte Xor 8
                        If chkFavD.Checked Then dvbctChannels(i).FavByte = dvbctChannels(i).FavByte Or 8
                    End If

                    If chkSkip.CheckState <> CheckState.Indeterminate Then
                        If CBool(dvbctChannels(i).SkeepLockByte And 2) Then dvbctChannels(i).SkeepLockByte = dvbctChannels(i).SkeepLockByte Xor 2
                        If chkSkip.Checked Then dvbctChannels(i).SkeepLockByte = dvbctChannels(i).SkeepLockByte Or 2
                    End If

                    If chkLock.CheckState <> CheckState.Indeterminate Then
                        If CBool(dvbctChannels(i).SkeepLockByte And 1) Then dvbctChannels(i).SkeepLockByte = dvbctChannels(i).SkeepLockByte Xor 1
                        If chkLock.Checked Then dvbctChannels(i).SkeepLockByte = dvbctChannels(i).SkeepLockByte Or 1
                    End If
                Case TypeOf Channel(0) Is LGTV.Channels.DVBS_Channel
                    Dim dvbsChannels As LGTV.Channels.DVBS_Channel() = DirectCast(Channel, LGTV.Channels.DVBS_Channel())
                    If chkFavA.CheckState <> CheckState.Indeterminate Then
                        ' For DVBS_Channel, favourite group A is bit 4, matching the Load handler.
                        ' Example: FavByte 36 (bits 32 and 4) with box A Unchecked becomes 36 Xor
                        ' 4 = 32.
                        If CBool(dvbsChannels(i).FavByte And 4) Then dvbsChannels(i).FavByte = dvbsChannels(i).FavByte Xor 4
                        If chkFavA.Checked Then dvbsChannels(i).FavByte = dvbsChannels(i).FavByte Or 4
                    End If
                    If chkFavB.CheckState <> CheckState.Indeterminate Then
                        If CBool(dvbsChannels(i).FavByte And 8) Then dvbsChannels(i).FavByte = dvbsChannels(i).FavByte Xor 8
                        If chkFavB.Checked Then dvbsChannels(i).FavByte = dvbsChannels(i).FavByte Or 8
                    End If
                    If chkFavC.CheckState <> CheckState.Indeterminate Then
                        ' Example: FavByte 36 with box C Checked. Bit 16 is clear, so nothing is
                        ' removed, and then 36 Or 16 = 52.
                        If CBool(dvbsChannels(i).FavByte And 16) Then dvbsChannels(i).FavByte = dvbsChannels(i).FavByte Xor 16
                        If chkFavC.Checked Then dvbsChannels(i).FavByte = dvbsChannels(i).FavByte Or 16
                    End If
                    If chkFavD.CheckState <> CheckState.Indeterminate Then
                        If CBool(dvbsChannels(i).FavByte And 32) Then dvbsChannels(i).FavByte = dvbsChannels(i).FavByte Xor 32
                        If chkFavD.Checked Then dvbsChannels(i).FavByte = dvbsChannels(i).FavByte Or 32
                    End If

                    If chkSkip.CheckState <> CheckState.Indeterminate Then
                        If CBool(dvbsChannels(i).SkeepLockByte And 2) Then dvbsChannels(i).SkeepLockByte = dvbsChannels(i).SkeepLockByte Xor 2
                        If chkSkip.Checked Then dvbsChannels(i).SkeepLockByte = dvbsChannels(i).SkeepLockByte Or 2
                    End If

                    If chkLock.CheckState <> CheckState.Indeterminate Then
                        If CBool(dvbsChannels(i).SkeepLockByte And 1) Then dvbsChannels(i).SkeepLockByte = dvbsChannels(i).SkeepLockByte Xor 1
                        If chkLock.Checked Then dvbsChannels(i).SkeepLockByte = dvbsChannels(i).SkeepLockByte Or 1
                    End If

            End Select
        Next
        ' The updated values are already in the channel objects when the form closes.
        Me.Close()
    End Sub
End Class
