/*
 * Extends the WinForms DataGrid with custom keyboard and horizontal-scroll handling. ProcessCmdKey
 * intercepts key presses before the grid handles them. Up and Down keys can steer a ListBox stored
 * in HshList under the current column's number, with ListShow telling which arrow moves into that
 * list. Enter is rewritten into synthetic keystrokes sent through KB.Send, and those keystrokes
 * come back through ProcessCmdKey. SetNextCell and SetPrevCell move across columns while skipping
 * zero-width ones. GridHScrolled turns repeated small scroll steps into larger jumps, using
 * HScrollPos as memory between calls.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;

using System.Diagnostics;
using System.Windows.Forms;

namespace WjDataGrid
{
	public class WjDataGrid : DataGrid
	{
		
		private const int WM_KEYDOWN = 256;
		private const int WM_SYSKEYDOWN = 260;
		private const byte VK_RIGHT = 39;
		private const byte VK_DOWN = 40;
		private const byte VK_F2 = 113;
		private const byte VK_F16 = 127;
		
		/// <summary>
		/// Last horizontal intent: 1 after Right or Tab, -1 after Left or Shift+Tab, 0 after other
		/// keys or a completed SetNextCell/SetPrevCell move.
		/// </summary>
		public int LeftOrRight;
		/// <summary>
		/// Maps a column number, as a string such as "3", to that column's ListBox. While ListShow
		/// is nonzero, the current column must have an entry, because the key handlers cast and
		/// dereference it.
		/// </summary>
		public Hashtable HshList;
		/// <summary>
		/// 0 means no list. 1 means Down enters the list and Up at its top leaves it. -1 is the
		/// mirror: Up enters and Down at the bottom leaves.
		/// </summary>
		public int ListShow;
		/// <summary>
		/// When true, stepping past the list end in the leaving direction clears the selection and
		/// returns focus to the grid.
		/// </summary>
		public bool ListGotoCell;
		/// <summary>
		/// Scrollbar value seen on the previous small scroll step. GridHScrolled compares against
		/// it to detect a step that did not move the bar.
		/// </summary>
		public int HScrollPos;
		public bool OnlySelect;
		/// <summary>
		/// 1 makes Enter act as Down; any other value makes it act as Right.
		/// </summary>
		public int KeyEnterMode;
		
    // ブラウザ対応用
		private GridColumnStylesCollection GridColStyles;
		
		public WjDataGrid()
		{
		
			GotFocus += new System.EventHandler(WjDataGrid_GotFocus);
			InitializeComponent();
			// それぞれのグリッド対応用のHashTable
			HshList = new Hashtable();
			// ※Dispose対策
			LeftOrRight = 0;
			ListShow = 0;
			ListGotoCell = false;
			HScrollPos = 0;
			OnlySelect = false;
		}
		

		//Component overrides dispose to clean up the component list.
		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
		

		//Required by the Windows Form Designer
		private System.ComponentModel.IContainer components;
		
		//NOTE: The following procedure is required by the Windows Form Designer
		//It can be modified using the Windows Form Designer.  
		//Do not modify it using the code editor.
		[System.Diagnostics.DebuggerStepThrough()]private void InitializeComponent()
		{
			components = new System.ComponentModel.Container();
		}
		
		/// <summary>
		/// Returning true consumes the key. Falling out of the switch passes it to the base
		/// DataGrid. Only WM_KEYDOWN and WM_SYSKEYDOWN messages are inspected.
		/// </summary>
		protected override bool ProcessCmdKey(ref Message msg, Keys keyData)
		{
			if (msg.Msg == WM_KEYDOWN || msg.Msg == WM_SYSKEYDOWN)
			{
				switch (keyData)
				{
					case Keys.Down:
						LeftOrRight = 0;
						
						// In a downward list, the first Down only gives the list focus. Later
						// presses advance the selection and stop at the last item.
						if (ListShow == 1 && ((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Visible)
						{
							if (!((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focused)
							{
								((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focus();
							}
							else if (((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).SelectedIndex < (((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Items.Count - 1))
							{
								((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).SelectedIndex += 1;
							}
							return true;
						}
						else if (ListShow == -1 && ((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focused)
						{
							ListBox objListBox = ((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]);
							if (objListBox.SelectedIndex < (objListBox.Items.Count - 1))
							{
								objListBox.SelectedIndex += 1;
							}
							else if (ListGotoCell)
							{
								objListBox.SelectedIndex = -1;
								this.Focus();
							}
							return true;
						}
						break;
					case Keys.Up:
						LeftOrRight = 0;
						// Mirror of the Down case: Up enters an upward list, and Up at index 0
						// keeps index 0.
						if (ListShow == -1 && ((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Visible)
						{
							if (!((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focused)
							{
								((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focus();
							}
							else if (((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).SelectedIndex > 0)
							{
								((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).SelectedIndex -= 1;
							}
							else
							{
								((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).SelectedIndex = 0;
							}
							return true;
						}
						else if (ListShow == 1 && ((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focused)
						{
							ListBox objListBox = ((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]);
							if (objListBox.SelectedIndex > 0)
							{
								objListBox.SelectedIndex -= 1;
							}
							else if (ListGotoCell)
							{
								objListBox.SelectedIndex = -1;
								this.Focus();
							}
							return true;
						}
						break;
					case Keys.Right:
						LeftOrRight = 1;
						
						// ブラウザ対応
						if (GridColStyles == null)
						{
							// Cached from the first table style on first use and never refreshed.
							GridColStyles = TableStyles[0].GridColumnStyles;
						}
						
						// Blocks Right past the last column. For example, with 5 column styles,
						// Right at column 4 is swallowed.
						if (CurrentCell.ColumnNumber >= GridColStyles.Count - 1)
						{
							return true;
						}
						break;
					case Keys.Left:
						LeftOrRight = -1;
						if (CurrentCell.ColumnNumber <= 0)
						{
							return true;
						}
						break;
					case Keys.Return:
						// Enter inside an open list is turned into an F16 keystroke. Outside a
						// list it becomes Down or Right, which re-enter this method as injected
						// keys.
						if (ListShow != 0 && ((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focused)
						{
							KB.Send(VK_F16);
							return true;
						}
						else if (KeyEnterMode == 1)
						{
							KB.Send(VK_DOWN);
							return true;
						}
						else
						{
							KB.Send(VK_RIGHT);
							return true;
						}
					case Keys.Up | Keys.Shift:
						// When an open list has focus in its leaving direction, Shift+arrow
						// becomes F2. Otherwise the current row is unselected and the key still
						// reaches the base grid.
						if (ListShow != 0)
						{
							if (ListShow == 1 && ((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focused)
							{
								KB.Send(VK_F2);
								return true;
							}
							else
							{
								UnSelect(CurrentRowIndex);
							}
						}
						break;
					case Keys.Down | Keys.Shift:
						if (ListShow != 0)
						{
							if (ListShow == -1 && ((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focused)
							{
								KB.Send(VK_F2);
								return true;
							}
							else
							{
								UnSelect(CurrentRowIndex);
							}
						}
						break;
					case Keys.D0 | Keys.Control:
						// Ctrl+0 hides the focused list and resets ListShow, so later arrows no
						// longer look it up.
						if (ListShow != 0 && ((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focused)
						{
							((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Visible = false;
							ListShow = 0;
						}
						break;
					case Keys.Tab:
						LeftOrRight = 1;
						break;
					case Keys.Tab | Keys.Shift:
						LeftOrRight = -1;
						break;
					case Keys.Delete:
						UnSelect(CurrentRowIndex);
						break;
					default:
						LeftOrRight = 0;
						break;
				}
			}
			return base.ProcessCmdKey(ref msg, keyData);
		}
		/// <summary>
		/// 右セル移動
		/// </summary>
		/// <remarks>ブラウザの最外列から移動使用時はFocusが得られないので</remarks>

		public void SetNextCell()
		{

			// Assumes DataSource is a DataView whose table name matches a TableStyles entry.
			int nowColNum = CurrentCell.ColumnNumber;
			int i;
			// ブラウザでのエラー解消
			// 非表示列があるため移動はいくつカウントを進めるか条件を与える

			 
			string TblName = ((DataView)DataSource).Table.TableName;

			GridColumnStylesCollection GridColStyles = TableStyles[TblName].GridColumnStyles;
			
			int colCount;
			
			colCount = GridColStyles.Count;
			
			int startColNum;
			
			startColNum = nowColNum + 1;
			
			// Takes the first column to the right with width above 0. For example, from column 1
			// with column 2 at width 0 and column 3 at width 50, it lands on 3. If none is found,
			// the cell stays put.
			for (i = startColNum; i <= colCount - 1; i++)
			{
				if (GridColStyles[i].Width > 0)
				{
					CurrentCell = new DataGridCell(CurrentRowIndex, i);
					break;
				}
			}
			LeftOrRight = 0;
			this.Focus();
		}
		
		/// <summary>
		/// 左セル移動
		/// </summary>
		/// <remarks>ブラウザの最外列から移動使用時はFocusが得られないので</remarks>
		public void SetPrevCell()
		{
			int i;

			int nowColNum = CurrentCell.ColumnNumber;
			
			// At column 0 nothing happens, and LeftOrRight and focus are left unchanged.
			if (nowColNum != 0)
			{
				string TblName = ((DataView)DataSource).Table.TableName;
				GridColumnStylesCollection GridColStyles = TableStyles[TblName].GridColumnStyles;
				for (i = nowColNum - 1; i >= 0; i--)
				{
					if (GridColStyles[i].Width > 0)
					{
						CurrentCell = new DataGridCell(CurrentRowIndex, i);
						break;
					}
				}
				
				LeftOrRight = 0;
				this.Focus();
			}
		}
		
		/// <summary>
		/// コントロールキー上方移動
		/// </summary>
		public object ControlUp()
		{
			ListBox objListBox;
			if (ListShow == -1)
			{
				if (((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Visible)
				{
					objListBox = ((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]);
					if (!objListBox.Focused)
					{
						objListBox.Focus();
					}
					if (objListBox.SelectedIndex > 0)
					{
						objListBox.SelectedIndex -= 1;
					}
					return true;
				}
			}
			if (ListShow == 1)
			{
				// Unlike the Up key path, leaving an upward-entered list at index 0 here ignores
				// ListGotoCell and keeps the selection.
				if (((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focused)
				{
					objListBox = (ListBox)HshList[CurrentCell.ColumnNumber.ToString()];
					if (objListBox.SelectedIndex > 0)
					{
						objListBox.SelectedIndex -= 1;
					}
					else
					{
						this.Focus();
					}
					return true;
				}
			}
			return null;
		}
		
		/// <summary>
		/// コントロールキー下移動
		/// </summary>
		public object ControlDown()
		{
			ListBox objListBox;
			if (ListShow == 1)
			{
				if (((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Visible)
				{
					objListBox = (ListBox)HshList[CurrentCell.ColumnNumber.ToString()];
					if (!objListBox.Focused)
					{
						objListBox.Focus();
					}
					if (objListBox.SelectedIndex < objListBox.Items.Count - 1)
					{
						objListBox.SelectedIndex += 1;
					}
					return true;
				}
			}
			if (ListShow == -1)
			{
				if (((ListBox)HshList[CurrentCell.ColumnNumber.ToString()]).Focused)
				{
					objListBox = (ListBox)HshList[CurrentCell.ColumnNumber.ToString()];
					if (objListBox.SelectedIndex < objListBox.Items.Count - 1)
					{
						objListBox.SelectedIndex += 1;
					}
					else
					{
						this.Focus();
					}
					return true;
				}
			}
			return null;
		}
		/// <summary>
		/// 列数を得る
		/// </summary>
		public object GetGridColCount()
		{
			string TblName = ((DataView)DataSource).Table.TableName;
			GridColumnStylesCollection GridColStyles = TableStyles[TblName].GridColumnStyles;
			return GridColStyles.Count;
		}
		
		/// <summary>
		/// 水平スクロールの独自対応
		/// </summary>
		protected override void GridHScrolled(object sender, ScrollEventArgs se)
		{
			
			// Fixed jump size, in scrollbar units, used when a small step is turned into a large
			// one.
			int HorizInc = 80;
			ScrollEventArgs seDummy;
			
			// At the left end, a small step right becomes a large increment with value 80.
			if (((ScrollBar)sender).Value == 0) // 水平スクロールバー左端
			{
				// 列折り返し実行
				if (se.Type == ScrollEventType.SmallIncrement)
				{
					seDummy = new ScrollEventArgs(ScrollEventType.LargeIncrement, HorizInc);
					base.GridHScrolled(sender, seDummy);
					return;
				}
			}
			else if (((ScrollBar)sender).Value == ((ScrollBar)sender).Maximum) // 水平スクロールバー右端
			{
				// 列折り返し実行
				if (se.Type == ScrollEventType.SmallDecrement)
				{
					// A small step left is converted only if the bar has not moved since the last
					// recorded step. Otherwise the position is recorded and the step passes
					// through unchanged. For example, at value 200 the first SmallDecrement
					// records 200, and the next becomes a LargeDecrement to NewValue minus 80.
					if (HScrollPos == HorizScrollBar.Value)
					{
						seDummy = new ScrollEventArgs(ScrollEventType.LargeDecrement, se.NewValue - HorizInc);
						base.GridHScrolled(sender, seDummy);
						return;
					}
					else
					{
						HScrollPos = HorizScrollBar.Value;
					}
				}
			}
			else // それ以外
			{
				// 列折り返し実行
				if (se.Type == ScrollEventType.SmallDecrement)
				{
					if (HScrollPos == HorizScrollBar.Value)
					{
						seDummy = new ScrollEventArgs(ScrollEventType.LargeDecrement, se.NewValue - HorizInc);
						base.GridHScrolled(sender, seDummy);
						return;
					}
					else
					{
						HScrollPos = HorizScrollBar.Value;
					}
				}
				else if (se.Type == ScrollEventType.SmallIncrement)
				{
					if (HScrollPos == HorizScrollBar.Value)
					{
						// Unlike the decrement path, the increment keeps se.NewValue without
						// adding HorizInc.
						seDummy = new ScrollEventArgs(ScrollEventType.LargeIncrement, se.NewValue);
						base.GridHScrolled(sender, seDummy);
						return;
					}
					else
					{
						HScrollPos = HorizScrollBar.Value;
					}
				}
			}
			// 通常のEventHandlerを呼び出す
			base.GridHScrolled(sender, se);
		}
		private void WjDataGrid_GotFocus(object sender, EventArgs e)
		{
		}
		

	}
}
