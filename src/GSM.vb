' Holds one fixed table of `Short` pairs, with no logic of its own.
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Bitmap
Imports System.Threading.Thread
Imports Microsoft.Win32
Imports System.Data.OleDb

Module GSM
    ''' <summary>
    ''' The table has 69 rows of two values. The first value rises through 20, 21, 22, 27, 28, 29
    ''' and 34, and the second stays between 0 and 15. Some pairs are absent, such as 22,7 and
    ''' 22,11.
    ''' </summary>
    Public GSMAction(,) As Short = {{20, 0}, {20, 1}, {20, 2}, {20, 3}, {20, 4}, {20, 5}, {20, 6}, {20, 7}, {20, 8}, {20, 9}, {20, 10}, {20, 11}, {20, 12}, {20, 13}, {20, 14}, {20, 15}, {21, 2}, {21, 3}, {21, 4}, {21, 5}, {21, 6}, {21, 7}, {21, 8}, {21, 9}, {21, 10}, {21, 11}, {21, 12}, {21, 13}, {21, 14}, {21, 15}, {22, 0}, {22, 1}, {22, 2}, {22, 3}, {22, 4}, {22, 5}, {22, 6}, {22, 8}, {22, 9}, {22, 10}, {22, 12}, {22, 13}, {22, 14}, {22, 15}, {27, 0}, {28, 3}, {28, 4}, {28, 5}, {28, 6}, {28, 7}, {28, 8}, {28, 9}, {28, 10}, {29, 0}, {29, 1}, {29, 2}, {29, 3}, {29, 4}, {29, 5}, {29, 6}, {29, 7}, {34, 0}, {34, 1}, {34, 2}, {34, 3}, {34, 4}, {34, 5}, {34, 6}, {34, 7}}
End Module
