/*
 * Declares two public delegate types whose parameters and results are all int.
 */
using System.Windows.Forms;

public delegate int CallBack_EnumWinProc(int hWnd, int lParam);
public delegate int CallBack_WinProc(int uMsg, int wParam, int lParam);
