Partial Public Class Form1
    Inherits MetroSuite.MetroForm

    ''' <summary>
    ''' Shows the first N gauges, where N is the value of Devices, and hides the rest. Every branch
    ''' sets all twenty gauges explicitly, so the result never depends on what an earlier call
    ''' showed. Going from 14 devices to 3 hides Battery4 through Battery14 exactly as a first call
    ''' with 3 would. Calling it again with the same count leaves the form as it is.
    ''' </summary>
    Public Sub DevicesAnzeigen()
        ' Counts outside 0 to 20, whether negative or above twenty, match no Case. Nothing is
        ' changed then, and every gauge and Page2 keep whatever visibility the previous call left
        ' them with. The display follows Devices only while the count stays within that range.
        Select Case Devices
            ' With no devices, every gauge and Page2 are hidden, so the form shows no gauge at
            ' all.
            Case 0
                Page2.Visible = False
                Page2.Enabled = False
                Battery1.Visible = False
                Battery2.Visible = False
                Battery3.Visible = False
                Battery4.Visible = False
                Battery5.Visible = False
                Battery6.Visible = False
                Battery7.Visible = False
                Battery8.Visible = False
                Battery9.Visible = False
                Battery10.Visible = False
                ' Page2 is already hidden at the top of this branch, so this repeat has no effect
                ' here. It mirrors the second Page2 assignment in the branches above ten, where
                ' that line decides the page's final state.
                Page2.Visible = False
                Battery11.Visible = False
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False

            Case 1
                Page2.Visible = False
                Page2.Enabled = False
                Battery1.Visible = True
                Battery2.Visible = False
                Battery3.Visible = False
                Battery4.Visible = False
                Battery5.Visible = False
                Battery6.Visible = False
                Battery7.Visible = False
                Battery8.Visible = False
                Battery9.Visible = False
                Battery10.Visible = False
                Page2.Visible = False
                Battery11.Visible = False
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            ' Every branch follows the same pattern. Gauges numbered up to the Case value are set
            ' True and every higher one is set False. For Case 2 that means Battery1 and Battery2
            ' are shown and the other eighteen are hidden.
            Case 2
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = False
                Battery4.Visible = False
                Battery5.Visible = False
                Battery6.Visible = False
                Battery7.Visible = False
                Battery8.Visible = False
                Battery9.Visible = False
                Battery10.Visible = False
                Page2.Visible = False
                Battery11.Visible = False
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 3
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = False
                Battery5.Visible = False
                Battery6.Visible = False
                Battery7.Visible = False
                Battery8.Visible = False
                Battery9.Visible = False
                Battery10.Visible = False
                Page2.Visible = False
                Battery11.Visible = False
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 4
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = False
                Battery6.Visible = False
                Battery7.Visible = False
                Battery8.Visible = False
                Battery9.Visible = False
                Battery10.Visible = False
                Page2.Visible = False
                Battery11.Visible = False
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 5
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = False
                Battery7.Visible = False
                Battery8.Visible = False
                Battery9.Visible = False
                Battery10.Visible = False
                Page2.Visible = False
                Battery11.Visible = False
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 6
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = False
                Battery8.Visible = False
                Battery9.Visible = False
                Battery10.Visible = False
                Page2.Visible = False
                Battery11.Visible = False
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 7
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = False
                Battery9.Visible = False
                Battery10.Visible = False
                Page2.Visible = False
                Battery11.Visible = False
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 8
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = False
                Battery10.Visible = False
                Page2.Visible = False
                Battery11.Visible = False
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 9
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = False
                Page2.Visible = False
                Battery11.Visible = False
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            ' Largest count that fits without the second page. Page2 stays hidden, and Battery11
            ' through Battery20 are all cleared even if an earlier call had shown them.
            Case 10
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = True
                Page2.Visible = False
                Battery11.Visible = False
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            ' First count that needs the second page. This branch and every one after it still
            ' hide Page2 at the start and show and enable it again after Battery10, so it works
            ' again after a count of 0 or 1 disabled it. As a result, Page2 ends up visible
            ' exactly when Battery11 does.
            Case 11
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = True
                ' This later assignment overrides the False set at the top of the branch. If the
                ' two lines were swapped, Page2 would stay hidden even though Battery11 is shown.
                Page2.Visible = True
                Page2.Enabled = True
                Battery11.Visible = True
                Battery12.Visible = False
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            ' Twelve devices fill all ten gauges before Page2. Page2, Battery11 and Battery12 are
            ' shown, and Battery13 through Battery20 stay hidden.
            Case 12
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = True
                Page2.Visible = True
                Page2.Enabled = True
                Battery11.Visible = True
                Battery12.Visible = True
                Battery13.Visible = False
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 13
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = True
                Page2.Visible = True
                Page2.Enabled = True
                Battery11.Visible = True
                Battery12.Visible = True
                Battery13.Visible = True
                Battery14.Visible = False
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 14
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = True
                Page2.Visible = True
                Page2.Enabled = True
                Battery11.Visible = True
                Battery12.Visible = True
                Battery13.Visible = True
                Battery14.Visible = True
                Battery15.Visible = False
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 15
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = True
                Page2.Visible = True
                Page2.Enabled = True
                Battery11.Visible = True
                Battery12.Visible = True
                Battery13.Visible = True
                Battery14.Visible = True
                Battery15.Visible = True
                Battery16.Visible = False
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 16
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = True
                Page2.Visible = True
                Page2.Enabled = True
                Battery11.Visible = True
                Battery12.Visible = True
                Battery13.Visible = True
                Battery14.Visible = True
                Battery15.Visible = True
                Battery16.Visible = True
                Battery17.Visible = False
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 17
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = True
                Page2.Visible = True
                Page2.Enabled = True
                Battery11.Visible = True
                Battery12.Visible = True
                Battery13.Visible = True
                Battery14.Visible = True
                Battery15.Visible = True
                Battery16.Visible = True
                Battery17.Visible = True
                Battery18.Visible = False
                Battery19.Visible = False
                Battery20.Visible = False
            Case 18
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = True
                Page2.Visible = True
                Page2.Enabled = True
                Battery11.Visible = True
                Battery12.Visible = True
                Battery13.Visible = True
                Battery14.Visible = True
                Battery15.Visible = True
                Battery16.Visible = True
                Battery17.Visible = True
                Battery18.Visible = True
                Battery19.Visible = False
                Battery20.Visible = False
            Case 19
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = True
                Page2.Visible = True
                Page2.Enabled = True
                Battery11.Visible = True
                Battery12.Visible = True
                Battery13.Visible = True
                Battery14.Visible = True
                Battery15.Visible = True
                Battery16.Visible = True
                Battery17.Visible = True
                Battery18.Visible = True
                Battery19.Visible = True
                Battery20.Visible = False
            ' Upper limit of the display, with all twenty gauges and Page2 shown. A count of
            ' twenty-one or more has no branch and leaves the display exactly as this branch or an
            ' earlier one set it.
            Case 20
                Page2.Visible = False
                Battery1.Visible = True
                Battery2.Visible = True
                Battery3.Visible = True
                Battery4.Visible = True
                Battery5.Visible = True
                Battery6.Visible = True
                Battery7.Visible = True
                Battery8.Visible = True
                Battery9.Visible = True
                Battery10.Visible = True
                Page2.Visible = True
                Page2.Enabled = True
                Battery11.Visible = True
                Battery12.Visible = True
                Battery13.Visible = True
                Battery14.Visible = True
                Battery15.Visible = True
                Battery16.Visible = True
                Battery17.Visible = True
                Battery18.Visible = True
                Battery19.Visible = True
                Battery20.Visible = True
        End Select
    End Sub
End Class
