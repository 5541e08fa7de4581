' Keeps four rows of text boxes on the calculator form filled with one number taken from a box
' earlier in the same row. Each TextChanged handler parses its own box with Val and writes the
' resulting Double, turned back into text, into every box to its right, so values only ever move
' rightward along a row. Each write that changes a box's text runs that box's own handler, so one
' edit near the start of a row sets off a nested, depth-first chain of handlers. The last box of
' the first three rows has an empty handler, where the chain stops.
Imports System.Runtime.InteropServices.Marshal
Imports System.ServiceProcess
Imports System.Management
Imports DBServiceSrv.DBService
Imports System.Security.Cryptography
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Namespace WeldaTra
Partial Public Class HRA_Calculator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row from TextBox20 to TextBox24. Each following box gets Val of this box, so the row ends up
    ''' holding one repeated number. Each write that changes a box's text also raises that box's
    ''' TextChanged, so the chained handlers set the boxes further on again. Every write carries the
    ''' same value, so the order of the lines does not change the final result.
    ''' </summary>
    Private Sub PropagateFromSourceValueBoxOne() Handles TextBox20.TextChanged
        ' Val reads leading numeric text, skips spaces and ignores the rest: "3.5kg" gives 3.5 and
        ' " 1 2" gives 12, so TextBox21 to TextBox24 show "3.5" or "12". Text with no leading
        ' number, including an empty box, gives 0 and writes "0". The source box keeps its raw
        ' text, so TextBox20 can read "007" while the boxes after it read "7".
        TextBox21.Text = Val(TextBox20.Text)
        ' When this line runs, the write to TextBox21 has already run that box's handler, which
        ' set TextBox22 from TextBox21's text. If that left the same string in place, this write
        ' changes nothing and raises no further TextChanged.
        TextBox22.Text = Val(TextBox20.Text)
        TextBox23.Text = Val(TextBox20.Text)
        TextBox24.Text = Val(TextBox20.Text)
    End Sub
    ''' <summary>
    ''' Runs both when the user edits TextBox21 directly and when the TextBox20 handler writes to
    ''' it. A direct edit here changes only TextBox22 to TextBox24. TextBox20 keeps its old value
    ''' because nothing copies leftward.
    ''' </summary>
    Private Sub PropagateFromValueBoxOne() Handles TextBox21.TextChanged
        TextBox22.Text = Val(TextBox21.Text)
        TextBox23.Text = Val(TextBox21.Text)
        TextBox24.Text = Val(TextBox21.Text)
    End Sub
    ''' <summary>
    ''' Editing TextBox22 by hand splits the row: TextBox20 and TextBox21 keep one number, while
    ''' TextBox22 to TextBox24 take another.
    ''' </summary>
    Private Sub PropagateFromValueBoxTwo() Handles TextBox22.TextChanged
        TextBox23.Text = Val(TextBox22.Text)
        TextBox24.Text = Val(TextBox22.Text)
    End Sub
    ''' <summary>
    ''' The shortest link in the row: a change in TextBox23 reaches TextBox24 only.
    ''' </summary>
    Private Sub PropagateFromValueBoxThree() Handles TextBox23.TextChanged
        TextBox24.Text = Val(TextBox23.Text)
    End Sub
    ''' <summary>
    ''' TextBox24 ends the row, so a change there has nothing to pass on and the chain of handlers
    ''' stops.
    ''' </summary>
    Private Sub NoOpHandlerOne() Handles TextBox24.TextChanged
    End Sub
    ''' <summary>
    ''' Second row, TextBox25 through TextBox36, twelve boxes. One keystroke here sets TextBox26,
    ''' which runs its own handler, and so on down the row. The work per keystroke therefore grows
    ''' with the row's length.
    ''' </summary>
    Private Sub PropagateFromSourceValueBoxTwo() Handles TextBox25.TextChanged
        ' A keystroke that turns TextBox25 from "4" into "45" first writes "45" to TextBox26. That
        ' box's handler recurses down the row to TextBox36 before this line returns. The ten
        ' writes that follow then usually find "45" already in place.
        TextBox26.Text = Val(TextBox25.Text)
        TextBox27.Text = Val(TextBox25.Text)
        TextBox28.Text = Val(TextBox25.Text)
        TextBox29.Text = Val(TextBox25.Text)
        TextBox30.Text = Val(TextBox25.Text)
        TextBox31.Text = Val(TextBox25.Text)
        TextBox32.Text = Val(TextBox25.Text)
        TextBox33.Text = Val(TextBox25.Text)
        TextBox34.Text = Val(TextBox25.Text)
        TextBox35.Text = Val(TextBox25.Text)
        TextBox36.Text = Val(TextBox25.Text)
    End Sub
    ''' <summary>
    ''' Editing TextBox26 itself leaves TextBox25 untouched. After such an edit, TextBox25 holds one
    ''' number and TextBox26 to TextBox36 hold another.
    ''' </summary>
    Private Sub PropagateFromValueBoxFive() Handles TextBox26.TextChanged
        TextBox27.Text = Val(TextBox26.Text)
        TextBox28.Text = Val(TextBox26.Text)
        TextBox29.Text = Val(TextBox26.Text)
        TextBox30.Text = Val(TextBox26.Text)
        TextBox31.Text = Val(TextBox26.Text)
        TextBox32.Text = Val(TextBox26.Text)
        TextBox33.Text = Val(TextBox26.Text)
        TextBox34.Text = Val(TextBox26.Text)
        TextBox35.Text = Val(TextBox26.Text)
        TextBox36.Text = Val(TextBox26.Text)
    End Sub
    Private Sub PropagateFromValueBoxSix() Handles TextBox27.TextChanged
        TextBox28.Text = Val(TextBox27.Text)
        TextBox29.Text = Val(TextBox27.Text)
        TextBox30.Text = Val(TextBox27.Text)
        TextBox31.Text = Val(TextBox27.Text)
        TextBox32.Text = Val(TextBox27.Text)
        TextBox33.Text = Val(TextBox27.Text)
        TextBox34.Text = Val(TextBox27.Text)
        TextBox35.Text = Val(TextBox27.Text)
        TextBox36.Text = Val(TextBox27.Text)
    End Sub
    Private Sub PropagateFromValueBoxSeven() Handles TextBox28.TextChanged
        TextBox29.Text = Val(TextBox28.Text)
        TextBox30.Text = Val(TextBox28.Text)
        TextBox31.Text = Val(TextBox28.Text)
        TextBox32.Text = Val(TextBox28.Text)
        TextBox33.Text = Val(TextBox28.Text)
        TextBox34.Text = Val(TextBox28.Text)
        TextBox35.Text = Val(TextBox28.Text)
        TextBox36.Text = Val(TextBox28.Text)
    End Sub
    Private Sub PropagateFromValueBoxEight() Handles TextBox29.TextChanged
        TextBox30.Text = Val(TextBox29.Text)
        TextBox31.Text = Val(TextBox29.Text)
        TextBox32.Text = Val(TextBox29.Text)
        TextBox33.Text = Val(TextBox29.Text)
        TextBox34.Text = Val(TextBox29.Text)
        TextBox35.Text = Val(TextBox29.Text)
        TextBox36.Text = Val(TextBox29.Text)
    End Sub
    ''' <summary>
    ''' Sits at the middle of the row. A change in TextBox30 reaches only the six boxes after it,
    ''' TextBox31 to TextBox36.
    ''' </summary>
    Private Sub PropagateFromValueBoxNine() Handles TextBox30.TextChanged
        TextBox31.Text = Val(TextBox30.Text)
        TextBox32.Text = Val(TextBox30.Text)
        TextBox33.Text = Val(TextBox30.Text)
        TextBox34.Text = Val(TextBox30.Text)
        TextBox35.Text = Val(TextBox30.Text)
        TextBox36.Text = Val(TextBox30.Text)
    End Sub
    Private Sub PropagateFromValueBoxTen() Handles TextBox31.TextChanged
        TextBox32.Text = Val(TextBox31.Text)
        TextBox33.Text = Val(TextBox31.Text)
        TextBox34.Text = Val(TextBox31.Text)
        TextBox35.Text = Val(TextBox31.Text)
        TextBox36.Text = Val(TextBox31.Text)
    End Sub
    Private Sub PropagateFromValueBoxEleven() Handles TextBox32.TextChanged
        TextBox33.Text = Val(TextBox32.Text)
        TextBox34.Text = Val(TextBox32.Text)
        TextBox35.Text = Val(TextBox32.Text)
        TextBox36.Text = Val(TextBox32.Text)
    End Sub
    Private Sub PropagateFromValueBoxTwelve() Handles TextBox33.TextChanged
        TextBox34.Text = Val(TextBox33.Text)
        TextBox35.Text = Val(TextBox33.Text)
        TextBox36.Text = Val(TextBox33.Text)
    End Sub
    Private Sub PropagateFromValueBoxThirteen() Handles TextBox34.TextChanged
        TextBox35.Text = Val(TextBox34.Text)
        TextBox36.Text = Val(TextBox34.Text)
    End Sub
    ''' <summary>
    ''' The final copying step of the second row. Nested chains started further left reach TextBox36
    ''' through this single write.
    ''' </summary>
    Private Sub PropagateFromValueBoxFourteen() Handles TextBox35.TextChanged
        TextBox36.Text = Val(TextBox35.Text)
    End Sub
    ''' <summary>
    ''' TextBox36 ends the second row, so an empty handler ends the chain there.
    ''' </summary>
    Private Sub NoOpHandlerTwo() Handles TextBox36.TextChanged
    End Sub
    ''' <summary>
    ''' Third row, TextBox37 through TextBox48, with the same copy rules as the rows above.
    ''' </summary>
    Private Sub PropagateFromSourceValueBoxFour() Handles TextBox37.TextChanged
        ' Same shape as the second row: TextBox37 is the source, and its eleven targets run up to
        ' TextBox48. A keystroke here nests handlers twelve deep before the first write returns.
        TextBox38.Text = Val(TextBox37.Text)
        TextBox39.Text = Val(TextBox37.Text)
        TextBox40.Text = Val(TextBox37.Text)
        TextBox41.Text = Val(TextBox37.Text)
        TextBox42.Text = Val(TextBox37.Text)
        TextBox43.Text = Val(TextBox37.Text)
        TextBox44.Text = Val(TextBox37.Text)
        TextBox45.Text = Val(TextBox37.Text)
        TextBox46.Text = Val(TextBox37.Text)
        TextBox47.Text = Val(TextBox37.Text)
        TextBox48.Text = Val(TextBox37.Text)
    End Sub
    ''' <summary>
    ''' Runs for TextBox38, the second box of the third row. It copies TextBox38's parsed value into
    ''' the ten boxes to its right.
    ''' </summary>
    Private Sub PropagateFromSourceValueBoxThree() Handles TextBox38.TextChanged
        TextBox39.Text = Val(TextBox38.Text)
        TextBox40.Text = Val(TextBox38.Text)
        TextBox41.Text = Val(TextBox38.Text)
        TextBox42.Text = Val(TextBox38.Text)
        TextBox43.Text = Val(TextBox38.Text)
        TextBox44.Text = Val(TextBox38.Text)
        TextBox45.Text = Val(TextBox38.Text)
        TextBox46.Text = Val(TextBox38.Text)
        TextBox47.Text = Val(TextBox38.Text)
        TextBox48.Text = Val(TextBox38.Text)
    End Sub
    Private Sub PropagateFromValueBoxSixteen() Handles TextBox39.TextChanged
        TextBox40.Text = Val(TextBox39.Text)
        TextBox41.Text = Val(TextBox39.Text)
        TextBox42.Text = Val(TextBox39.Text)
        TextBox43.Text = Val(TextBox39.Text)
        TextBox44.Text = Val(TextBox39.Text)
        TextBox45.Text = Val(TextBox39.Text)
        TextBox46.Text = Val(TextBox39.Text)
        TextBox47.Text = Val(TextBox39.Text)
        TextBox48.Text = Val(TextBox39.Text)
    End Sub
    Private Sub PropagateFromValueBoxSeventeen() Handles TextBox40.TextChanged
        TextBox41.Text = Val(TextBox40.Text)
        TextBox42.Text = Val(TextBox40.Text)
        TextBox43.Text = Val(TextBox40.Text)
        TextBox44.Text = Val(TextBox40.Text)
        TextBox45.Text = Val(TextBox40.Text)
        TextBox46.Text = Val(TextBox40.Text)
        TextBox47.Text = Val(TextBox40.Text)
        TextBox48.Text = Val(TextBox40.Text)
    End Sub
    Private Sub PropagateFromValueBoxEighteen() Handles TextBox41.TextChanged
        TextBox42.Text = Val(TextBox41.Text)
        TextBox43.Text = Val(TextBox41.Text)
        TextBox44.Text = Val(TextBox41.Text)
        TextBox45.Text = Val(TextBox41.Text)
        TextBox46.Text = Val(TextBox41.Text)
        TextBox47.Text = Val(TextBox41.Text)
        TextBox48.Text = Val(TextBox41.Text)
    End Sub
    ''' <summary>
    ''' Handles TextBox42, the sixth box of the third row. It writes only to TextBox43 to TextBox48,
    ''' so boxes 37 to 41 keep whatever they held.
    ''' </summary>
    Private Sub PropagateFromValueBoxTwentyFive() Handles TextBox42.TextChanged
        TextBox43.Text = Val(TextBox42.Text)
        TextBox44.Text = Val(TextBox42.Text)
        TextBox45.Text = Val(TextBox42.Text)
        TextBox46.Text = Val(TextBox42.Text)
        TextBox47.Text = Val(TextBox42.Text)
        TextBox48.Text = Val(TextBox42.Text)
    End Sub
    Private Sub PropagateFromValueBoxNineteen() Handles TextBox43.TextChanged
        TextBox44.Text = Val(TextBox43.Text)
        TextBox45.Text = Val(TextBox43.Text)
        TextBox46.Text = Val(TextBox43.Text)
        TextBox47.Text = Val(TextBox43.Text)
        TextBox48.Text = Val(TextBox43.Text)
    End Sub
    Private Sub PropagateFromValueBoxTwenty() Handles TextBox44.TextChanged
        TextBox45.Text = Val(TextBox44.Text)
        TextBox46.Text = Val(TextBox44.Text)
        TextBox47.Text = Val(TextBox44.Text)
        TextBox48.Text = Val(TextBox44.Text)
    End Sub
    ''' <summary>
    ''' A change in TextBox45 reaches the last three boxes of the third row.
    ''' </summary>
    Private Sub PropagateFromValueBoxTwentyOne() Handles TextBox45.TextChanged
        TextBox46.Text = Val(TextBox45.Text)
        TextBox47.Text = Val(TextBox45.Text)
        TextBox48.Text = Val(TextBox45.Text)
    End Sub
    Private Sub PropagateFromValueBoxTwentyTwo() Handles TextBox46.TextChanged
        TextBox47.Text = Val(TextBox46.Text)
        TextBox48.Text = Val(TextBox46.Text)
    End Sub
    Private Sub PropagateFromValueBoxTwentyThree() Handles TextBox47.TextChanged
        TextBox48.Text = Val(TextBox47.Text)
    End Sub
    ''' <summary>
    ''' TextBox48 ends the third row, and nothing is written from it.
    ''' </summary>
    Private Sub NoOpHandlerThree() Handles TextBox48.TextChanged
    End Sub
    ''' <summary>
    ''' Row starting at TextBox49. It copies its value into TextBox50 through TextBox60, using the
    ''' same Val rules, so empty text also becomes "0" here.
    ''' </summary>
    Private Sub PropagateFromSourceValueBoxSix() Handles TextBox49.TextChanged
        ' TextBox50 to TextBox60 are set only from TextBox49 here, and no handler in this file
        ' chains them onward. The eleven writes therefore run one after another in order, each
        ' using the same parsed value. Each write still raises that box's TextChanged when it
        ' changes the box's text.
        TextBox50.Text = Val(TextBox49.Text)
        TextBox51.Text = Val(TextBox49.Text)
        TextBox52.Text = Val(TextBox49.Text)
        TextBox53.Text = Val(TextBox49.Text)
        TextBox54.Text = Val(TextBox49.Text)
        TextBox55.Text = Val(TextBox49.Text)
        TextBox56.Text = Val(TextBox49.Text)
        TextBox57.Text = Val(TextBox49.Text)
        TextBox58.Text = Val(TextBox49.Text)
        TextBox59.Text = Val(TextBox49.Text)
        ' TextBox60 is written last, so it is the final box in this row to show a new value from
        ' TextBox49.
        TextBox60.Text = Val(TextBox49.Text)
    End Sub
End Class
End Namespace
