' Makes three groups of check-marked menu items behave as single-choice groups and copies each
' choice into form state: a count into m_Jiki_Suu, a tick interval into Timer1, and a stage number
' into m_Back_No after game data is reinitialised. Each Click handler reads its own item's Checked
' flag and applies its value only when that flag is set. It then clears Checked on the other items
' of its group and leaves its own item alone. The handlers share only those form fields and the
' menu items, so the most recent click on an item that reads as checked decides the value in
' effect.
Option Strict On
Option Explicit On

Partial Public Class Form1
    Inherits Form

    ' *******************************************************************************
    ' ***** 操作メニュー *****
    ' *******************************************************************************

    '-------------------------------------------------------------------------------
    '   機数メニュー
    '-------------------------------------------------------------------------------
    Private Sub JikiSuu20ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu20ToolStripMenuItem.Click
        ' The value is applied only if the item reads as checked when Click runs. Whether the
        ' click has already toggled the mark by then depends on how the item is set up, which this
        ' code does not control. If the item reads as unchecked, m_Jiki_Suu keeps whatever it held
        ' before.
        If JikiSuu20ToolStripMenuItem.Checked = True Then
            ' The handlers here store fixed literals from 20 up to 50000, and no range check is
            ' made at this point. Code that reads m_Jiki_Suu gets exactly the number written on
            ' the clicked item.
            m_Jiki_Suu = 20
        End If
        ' Clearing runs whether or not the value was applied, so after any click in this group
        ' only the clicked item can still carry a mark. That is what makes these items act like
        ' radio buttons.
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        ' Setting Checked from code does not raise Click, so these assignments do not re-enter the
        ' other handlers. Their order therefore has no effect.
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        ' The count group has nineteen items, and this handler clears the other eighteen. A new
        ' count item needs a clear line in every handler of the group, or its mark could stay set
        ' beside another one.
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The handler has the same shape as the 20 handler with 25 as the value. Its clear list
    ''' differs from that handler's in one entry: 20 is cleared and 25 is skipped.
    ''' </summary>
    Private Sub JikiSuu25ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu25ToolStripMenuItem.Click
        ' Example: with 100 in effect, a click on this item that reads as checked changes
        ' m_Jiki_Suu from 100 to 25, and the lines below remove the mark from the 100 item.
        If JikiSuu25ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 25
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The clear list below skips only the 50 item. A mark left on an earlier choice such as 25 is
    ''' removed whether or not the value is taken.
    ''' </summary>
    Private Sub JikiSuu50ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu50ToolStripMenuItem.Click
        ' The test is on this item alone. A mark still set on another count item does not block
        ' the assignment, and that mark is cleared afterwards anyway.
        If JikiSuu50ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 50
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The handler follows the group's pattern: read its own flag, write the fixed count if
    ''' checked, then clear the eighteen other items.
    ''' </summary>
    Private Sub JikiSuu100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu100ToolStripMenuItem.Click
        ' Example: going from 50 to 100 doubles m_Jiki_Suu. Nothing here scales or converts the
        ' number, so the menu value is the stored value.
        If JikiSuu100ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 100
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Values above 100 rise in steps of 100 up to 500. The handlers stay separate because each
    ''' item is wired to its own method through Handles.
    ''' </summary>
    Private Sub JikiSuu200ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu200ToolStripMenuItem.Click
        ' The field changes only on this path. An item that reads as unchecked leaves the previous
        ' count in place while the group's other marks are still cleared.
        If JikiSuu200ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 200
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The clear list for 300 names every other count item from 1 to 50000. Only the 300 entry is
    ''' missing, as the pattern requires.
    ''' </summary>
    Private Sub JikiSuu300ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu300ToolStripMenuItem.Click
        ' Example: after 300 is chosen, a later click on 400 that reads as checked overwrites the
        ' value, because the last applied handler wins.
        If JikiSuu300ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 300
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The handler is identical to its neighbours apart from the literal 400 and the item it skips.
    ''' </summary>
    Private Sub JikiSuu400ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu400ToolStripMenuItem.Click
        If JikiSuu400ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 400
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        ' The jump from 300 straight to 500 in this list reflects the menu's choices. The list
        ' holds no 400 entry because this handler owns that item.
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 500 is the last of the hundred-step values. The steps after it grow to 1000, 5000, 10000 and
    ''' 50000.
    ''' </summary>
    Private Sub JikiSuu500ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu500ToolStripMenuItem.Click
        ' The assignment overwrites the field directly. No previous value is kept, so a later
        ' click on another count cannot return to an earlier one without its own item.
        If JikiSuu500ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 500
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The 1000 handler skips the 1000 item and clears the rest, including the small counts 1 to 15
    ''' from the top of the group.
    ''' </summary>
    Private Sub JikiSuu1000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu1000ToolStripMenuItem.Click
        ' Example: moving from 500 to 1000 changes m_Jiki_Suu by 500 in one click. No intermediate
        ' values are stepped through.
        If JikiSuu1000ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 1000
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The handler takes 5000, five times the 1000 option. It keeps the group's single-choice rule
    ''' by clearing the other eighteen items.
    ''' </summary>
    Private Sub JikiSuu5000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu5000ToolStripMenuItem.Click
        ' Only this item's own flag is read here. If a click leaves it unmarked, the group ends
        ' with no marked item while m_Jiki_Suu keeps its former count.
        If JikiSuu5000ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 5000
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 10000 sits between 5000 and 50000 in the list. The clear lines run in the same ascending
    ''' order used throughout the group.
    ''' </summary>
    Private Sub JikiSuu10000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu10000ToolStripMenuItem.Click
        ' Other code sees the new count as soon as this handler returns. Assignment on the UI
        ' thread is the only synchronisation involved.
        If JikiSuu10000ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 10000
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu50000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 50000 is the largest count these handlers write. Its clear list ends at 10000 because the
    ''' item itself is excluded.
    ''' </summary>
    Private Sub JikiSuu50000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu50000ToolStripMenuItem.Click
        ' Example: choosing 50000 after 20 raises the count 2500-fold. Whatever consumes
        ' m_Jiki_Suu must cope with that whole range.
        If JikiSuu50000ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 50000
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu15ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu25ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu200ToolStripMenuItem.Checked = False
        JikiSuu300ToolStripMenuItem.Checked = False
        JikiSuu400ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
        JikiSuu5000ToolStripMenuItem.Checked = False
        JikiSuu10000ToolStripMenuItem.Checked = False
    End Sub

    '-------------------------------------------------------------------------------
    '   タイマーメニュー
    '-------------------------------------------------------------------------------
    Private Sub Timer5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer5ToolStripMenuItem.Click
        ' Timer1.Interval is measured in milliseconds, so 5 here allows at most 200 ticks per
        ' second. The real rate is bounded by the timer's resolution.
        If Timer5ToolStripMenuItem.Checked = True Then
            ' Only the interval changes. Whether Timer1 is running is not touched here, so a
            ' stopped timer stays stopped with its new interval.
            Timer1.Interval = 5
        End If
        ' The timer group has fifteen items, from 5 to 50 in steps of 5 and then 60 to 100 in
        ' steps of 10. Each handler clears the fourteen others and never its own item.
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Example: 10 ms gives up to 100 ticks per second, half the period of the 5 ms option.
    ''' </summary>
    Private Sub Timer10ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer10ToolStripMenuItem.Click
        ' As with the count menu, an item that reads as unchecked leaves the current interval
        ' unchanged.
        If Timer10ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 10
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The 15 ms option is listed here with its own literal. The clear lines below skip only the 15
    ''' item.
    ''' </summary>
    Private Sub Timer15ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer15ToolStripMenuItem.Click
        If Timer15ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 15
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Example: 20 ms allows at most 50 ticks per second, so anything advanced once per tick runs
    ''' at most 50 times a second.
    ''' </summary>
    Private Sub Timer20ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer20ToolStripMenuItem.Click
        If Timer20ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 20
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 25 ms allows at most 40 ticks per second. The handler otherwise matches its neighbours line
    ''' for line.
    ''' </summary>
    Private Sub Timer25ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer25ToolStripMenuItem.Click
        If Timer25ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 25
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Example: moving from 25 to 30 ms lowers the top rate from 40 to about 33 ticks per second.
    ''' </summary>
    Private Sub Timer30ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer30ToolStripMenuItem.Click
        If Timer30ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 30
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The 35 ms handler sets the interval and clears the other fourteen marks in the same fixed
    ''' order.
    ''' </summary>
    Private Sub Timer35ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer35ToolStripMenuItem.Click
        If Timer35ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 35
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Example: 40 ms gives up to 25 ticks per second, a fifth of the 10 ms option's rate.
    ''' </summary>
    Private Sub Timer40ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer40ToolStripMenuItem.Click
        If Timer40ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 40
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The 45 ms option is the last one before the step size grows from 5 to 10.
    ''' </summary>
    Private Sub Timer45ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer45ToolStripMenuItem.Click
        If Timer45ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 45
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Example: 50 ms allows at most 20 ticks per second. Options from here on are spaced 10 ms
    ''' apart.
    ''' </summary>
    Private Sub Timer50ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer50ToolStripMenuItem.Click
        If Timer50ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 50
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 60 ms allows about 16.7 ticks per second. A new interval item needs a clear line in all
    ''' fifteen handlers.
    ''' </summary>
    Private Sub Timer60ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer60ToolStripMenuItem.Click
        If Timer60ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 60
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The 70 ms handler follows the same read, assign and clear order as the rest of the group.
    ''' </summary>
    Private Sub Timer70ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer70ToolStripMenuItem.Click
        If Timer70ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 70
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Example: 80 ms allows at most 12.5 ticks per second.
    ''' </summary>
    Private Sub Timer80ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer80ToolStripMenuItem.Click
        If Timer80ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 80
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The 90 ms option's clear list skips only 90, so 100 is still cleared below.
    ''' </summary>
    Private Sub Timer90ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer90ToolStripMenuItem.Click
        If Timer90ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 90
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 100 ms, the slowest option here, allows at most 10 ticks per second.
    ''' </summary>
    Private Sub Timer100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer100ToolStripMenuItem.Click
        ' The assignment runs only when this item reads as checked. Otherwise the last interval
        ' applied stays on Timer1.
        If Timer100ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 100
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
    End Sub


    '-------------------------------------------------------------------------------
    '   面メニュー
    '-------------------------------------------------------------------------------
    Private Sub Stage1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage1ToolStripMenuItem.Click
        ' Choosing a stage resets the game rather than just recording the choice. InitData1_1 runs
        ' first, and the stage fields are written after it, so m_Back_No and m_GameTime end with
        ' these values whatever that call leaves in them.
        If Stage1ToolStripMenuItem.Checked = True Then
            ' InitData1_1 takes no argument and runs before m_Back_No changes. Anything it reads
            ' from m_Back_No is therefore still the previous stage's value.
            InitData1_1()
            m_Back_No = 1
            ' Zeroing m_GameTime after the reset gives every applied stage selection the same
            ' starting time. This includes clicking the stage already selected, when that item
            ' still reads as checked.
            m_GameTime = 0
        End If
        ' StageAll is cleared along with the numbered stages, so it belongs to this single-choice
        ' group. This file only ever clears it.
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' The stage handlers differ only in the number written to m_Back_No: 1, 2 or 3.
    ''' </summary>
    Private Sub Stage2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage2ToolStripMenuItem.Click
        ' Example: switching from stage 1 to stage 2 reinitialises the data, moves m_Back_No from
        ' 1 to 2 and sets m_GameTime back to 0, in that order.
        If Stage2ToolStripMenuItem.Checked = True Then
            InitData1_1()
            m_Back_No = 2
            m_GameTime = 0
        End If
        Stage1ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub
    Private Sub Stage3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage3ToolStripMenuItem.Click
        ' If this item reads as unchecked, neither InitData1_1 nor the field writes run. The
        ' current stage and time continue, but the other stage marks are still cleared below.
        If Stage3ToolStripMenuItem.Checked = True Then
            InitData1_1()
            ' Stage 3 is the highest number these handlers store in m_Back_No.
            m_Back_No = 3
            m_GameTime = 0
        End If
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub
End Class
