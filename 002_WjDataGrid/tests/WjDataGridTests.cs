/*
 * xUnit tests that drive a WjDataGrid through its keyboard and scrolling handling inside a real
 * form. The constructor builds a four-column grid with column 2 hidden and a three-item ListBox
 * joined to column 1. Each test then runs its steps through Run, inside the form's message loop.
 * Keys reach the grid through PreProcessMessage, or through ProcessCmdKey where the grid's later
 * handling would hide the effect. Keys the grid sends back to the list arrive later as "down"/"up"
 * entries in listKeys, so tests poll for them with Until.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.ExceptionServices;
using System.Threading.Tasks;
using System.Windows.Forms;
using Xunit;

public class WjDataGridTests
{
	// Reaches the grid's protected handlers, where the DataGrid's own handling that follows would
	// hide their effect.
	class Grid : WjDataGrid.WjDataGrid
	{
		public bool KeyCommand(Keys keyData)
		{
			// 0x100 is WM_KEYDOWN; wParam carries only the key code, while the modifiers reach
			// ProcessCmdKey through keyData.
			var msg = Message.Create(Handle, 0x100, (IntPtr)(keyData & Keys.KeyCode), IntPtr.Zero);
			return ProcessCmdKey(ref msg, keyData);
		}

		/// <summary>
		/// The real horizontal bar is passed as the sender, as if it had scrolled itself.
		/// </summary>
		public void HScroll(ScrollEventType type, int newValue) => GridHScrolled(HorizScrollBar, new ScrollEventArgs(type, newValue));

		public ScrollBar HBar => HorizScrollBar;
	}

	/// <summary>
	/// xUnit builds a new instance for each test, so every test starts from a fresh grid, list and
	/// key record.
	/// </summary>
	readonly Grid grid = new Grid { Dock = DockStyle.Fill };
	readonly ListBox list = new ListBox { Visible = false };
	/// <summary>
	/// Each entry is "down " or "up " plus the key code, in the order the list received the events.
	/// </summary>
	readonly List<string> listKeys = new List<string>();

	// The grid as the example joins it: bound to a table's DefaultView through a table style named
	// after the table, column 2 hidden (width 0), and a ListBox for column 1 among the grid's
	// controls and in HshList.
	public WjDataGridTests()
	{
		var table = new DataTable("Items");
		foreach (var name in new[] { "A", "B", "C", "D" })
			table.Columns.Add(name);
		for (int row = 0; row < 3; row++)
			table.Rows.Add("a" + row, "b" + row, "c" + row, "d" + row);
		var style = new DataGridTableStyle { MappingName = table.TableName };
		foreach (DataColumn column in table.Columns)
			style.GridColumnStyles.Add(new DataGridTextBoxColumn { MappingName = column.ColumnName, Width = column.Ordinal == 2 ? 0 : 200 });
		grid.TableStyles.Add(style);
		grid.DataSource = table.DefaultView;
		list.Items.AddRange(new object[] { "x", "y", "z" });
		list.KeyDown += (s, e) => listKeys.Add("down " + e.KeyCode);
		list.KeyUp += (s, e) => listKeys.Add("up " + e.KeyCode);
		grid.Controls.Add(list);
		grid.HshList["1"] = list;
	}

	// Runs the steps inside a form's own message loop, as in a program, so that the keys KB sends
	// come back through the grid's key handling. The form sits under the pointer, where Xvfb sends
	// keys.
	void Run(Func<Task> steps)
	{
		var form = new Form { StartPosition = FormStartPosition.CenterScreen, ClientSize = new Size(400, 300) };
		form.Controls.Add(grid);
		// An exception from the steps is captured and rethrown after ShowDialog returns, keeping
		// its stack, so the test fails on its own thread and not inside the Shown handler.
		ExceptionDispatchInfo error = null;
		form.Shown += async (s, e) =>
		{
			try
			{
				grid.Focus();
				await steps();
			}
			catch (Exception ex)
			{
				error = ExceptionDispatchInfo.Capture(ex);
			}
			// The form is closed on success and on failure alike, which ends ShowDialog.
			form.Close();
		};
		form.ShowDialog();
		error?.Throw();
	}

	// A key-down message for the grid, as the message loop hands it on.
	bool Press(Keys keyData)
	{
		// Unlike KeyCommand, the whole keyData, modifiers included, goes in wParam.
		var msg = Message.Create(grid.Handle, 0x100, (IntPtr)keyData, IntPtr.Zero);
		return grid.PreProcessMessage(ref msg);
	}

	/// <summary>
	/// Polls every 20 ms for up to 3 s and never throws on timeout; the assertion after it reports
	/// the failure.
	/// </summary>
	static async Task Until(Func<bool> done)
	{
		var clock = Stopwatch.StartNew();
		while (!done() && clock.ElapsedMilliseconds < 3000)
			await Task.Delay(20);
	}

	void At(int row, int column) => grid.CurrentCell = new DataGridCell(row, column);

	/// <summary>
	/// Row then column, e.g. "1,0" for row 1, column 0.
	/// </summary>
	string Cell => grid.CurrentCell.RowNumber + "," + grid.CurrentCell.ColumnNumber;

	void ShowList(int listShow)
	{
		// Column 1 is the column the list is joined to.
		At(0, 1);
		grid.ListShow = listShow;
		list.Visible = true;
	}

	[Fact]
	public void EnterMovesDownInMode1AndRightOtherwise()
	{
		Run(async () =>
		{
			grid.KeyEnterMode = 1;
			// True means the grid handled Enter; the move itself shows only later, so the test
			// waits for it.
			Assert.True(Press(Keys.Return));
			await Until(() => Cell == "1,0");
			Assert.Equal("1,0", Cell);
			grid.KeyEnterMode = 0;
			Press(Keys.Return);
			await Until(() => Cell == "1,1");
			Assert.Equal("1,1", Cell);
		});
	}

	[Fact]
	public void EnterAtTheLastColumnInMode0LeavesTheCell()
	{
		Run(async () =>
		{
			At(0, 3);
			Press(Keys.Return);
			// At the last column in mode 0, Enter leaves the cell where it is and only records a
			// move to the right.
			await Until(() => grid.LeftOrRight == 1);
			Assert.Equal(1, grid.LeftOrRight);
			Assert.Equal("0,3", Cell);
		});
	}

	[Fact]
	public void EdgeColumnsDoNotWrapAndLeftOrRightFollowsTheKeys()
	{
		Run(() =>
		{
			At(0, 3);
			// Right at the last column is still handled, yet the cell stays put; LeftOrRight is 1
			// for Right and Tab, -1 for Left and Shift+Tab, and 0 after Home.
			Assert.True(Press(Keys.Right));
			Assert.Equal("0,3", Cell);
			Assert.Equal(1, grid.LeftOrRight);
			At(1, 0);
			Assert.True(Press(Keys.Left));
			Assert.Equal("1,0", Cell);
			Assert.Equal(-1, grid.LeftOrRight);
			Press(Keys.Tab);
			Assert.Equal(1, grid.LeftOrRight);
			Press(Keys.Tab | Keys.Shift);
			Assert.Equal(-1, grid.LeftOrRight);
			Press(Keys.Home);
			Assert.Equal(0, grid.LeftOrRight);
			return Task.CompletedTask;
		});
	}

	[Fact]
	public void DownEntersTheVisibleListAndUpLeavesItPastTheTop()
	{
		Run(() =>
		{
			ShowList(1);
			grid.ListGotoCell = true;
			// The first Down moves the focus into the list; four more stop at index 2, the last of
			// "x", "y", "z".
			Assert.True(Press(Keys.Down));
			Assert.True(list.Focused);
			for (int i = 0; i < 4; i++)
				Press(Keys.Down);
			Assert.Equal(2, list.SelectedIndex);
			Press(Keys.Up);
			Press(Keys.Up);
			Assert.Equal(0, list.SelectedIndex);
			// With ListGotoCell set, an Up past index 0 clears the selection and hands the focus
			// back to the grid, on the same cell.
			Press(Keys.Up);
			Assert.Equal(-1, list.SelectedIndex);
			Assert.False(list.Focused);
			Assert.Equal("0,1", Cell);
			return Task.CompletedTask;
		});
	}

	[Fact]
	public void WithListShowMinus1UpEntersTheListAndDownLeavesItPastTheEnd()
	{
		Run(() =>
		{
			// ListShow -1 mirrors ListShow 1: Up enters the list and a Down past the end leaves
			// it.
			ShowList(-1);
			grid.ListGotoCell = true;
			Press(Keys.Up);
			Assert.True(list.Focused);
			Press(Keys.Up);
			Assert.Equal(0, list.SelectedIndex);
			list.SelectedIndex = 2;
			Press(Keys.Down);
			Assert.Equal(-1, list.SelectedIndex);
			Assert.False(list.Focused);
			return Task.CompletedTask;
		});
	}

	[Fact]
	public void WithoutListGotoCellTheListKeepsTheFocusAtItsEnds()
	{
		Run(() =>
		{
			// Without ListGotoCell, the list keeps its focus and selection at either end.
			ShowList(1);
			Press(Keys.Down);
			Press(Keys.Down);
			Press(Keys.Up);
			Assert.Equal(0, list.SelectedIndex);
			Assert.True(list.Focused);
			grid.ListShow = -1;
			list.SelectedIndex = 2;
			Press(Keys.Down);
			Assert.Equal(2, list.SelectedIndex);
			Assert.True(list.Focused);
			return Task.CompletedTask;
		});
	}

	[Fact]
	public void EnterAndShiftArrowsInTheListSendF16AndF2ToIt()
	{
		Run(async () =>
		{
			ShowList(1);
			Press(Keys.Down);
			Press(Keys.Return);
			// The list gets F16 for Enter; the test waits for the key-up, which follows the
			// key-down.
			await Until(() => listKeys.Contains("up F16"));
			Assert.True(Press(Keys.Up | Keys.Shift));
			await Until(() => listKeys.Contains("up F2"));
			grid.ListShow = -1;
			listKeys.Clear();
			Assert.True(Press(Keys.Down | Keys.Shift));
			await Until(() => listKeys.Contains("up F2"));
			// Exactly one press and release of F2, and the grid's cell is unchanged.
			Assert.Equal(new[] { "down F2", "up F2" }, listKeys);
			Assert.Equal("0,1", Cell);
		});
	}

	[Fact]
	public void Control0HidesTheListAndOutsideItDeleteAndShiftArrowsUnselectTheRow()
	{
		Run(() =>
		{
			ShowList(1);
			foreach (var key in new[] { Keys.Up | Keys.Shift, Keys.Down | Keys.Shift })
			{
				grid.Select(0);
				// False means not handled, so the DataGrid's own handling would follow; the row is
				// unselected all the same.
				Assert.False(grid.KeyCommand(key));
				Assert.False(grid.IsSelected(0), key.ToString());
			}
			grid.Select(0);
			Press(Keys.Delete);
			Assert.False(grid.IsSelected(0));
			// Delete only unselects the row; all 3 rows remain.
			Assert.Equal(3, ((DataView)grid.DataSource).Count);
			At(0, 1);
			Press(Keys.Down);
			// Control+0 hides the list and resets ListShow to 0.
			Press(Keys.D0 | Keys.Control);
			Assert.False(list.Visible);
			Assert.Equal(0, grid.ListShow);
			return Task.CompletedTask;
		});
	}

	[Fact]
	public void SetNextCellAndSetPrevCellSkipHiddenColumns()
	{
		Run(() =>
		{
			At(0, 1);
			// From column 1, the step skips hidden column 2 and lands on 3; at the last column it
			// stays put. Back from 3 lands on 1, and two steps back from 1 stop at 0.
			grid.SetNextCell();
			Assert.Equal("0,3", Cell);
			grid.SetNextCell();
			Assert.Equal("0,3", Cell);
			grid.SetPrevCell();
			Assert.Equal("0,1", Cell);
			grid.SetPrevCell();
			grid.SetPrevCell();
			Assert.Equal("0,0", Cell);
			return Task.CompletedTask;
		});
	}

	[Fact]
	public void ControlUpAndControlDownStepTheListWhenItIsShown()
	{
		Run(() =>
		{
			// With no list shown, both return null; once shown, they return true.
			Assert.Null(grid.ControlDown());
			Assert.Null(grid.ControlUp());
			ShowList(1);
			// The first ControlDown focuses the list and selects index 0, the next selects 1.
			// ControlUp returns to 0, then leaves the list.
			Assert.Equal(true, grid.ControlDown());
			Assert.True(list.Focused);
			Assert.Equal(0, list.SelectedIndex);
			Assert.Equal(true, grid.ControlDown());
			Assert.Equal(1, list.SelectedIndex);
			Assert.Equal(true, grid.ControlUp());
			Assert.Equal(0, list.SelectedIndex);
			Assert.Equal(true, grid.ControlUp());
			Assert.False(list.Focused);
			return Task.CompletedTask;
		});
	}

	[Fact]
	public void GetGridColCountCountsTheColumnStyles()
	{
		Run(() =>
		{
			// Hidden column 2 still counts, giving 4.
			Assert.Equal(4, grid.GetGridColCount());
			return Task.CompletedTask;
		});
	}

	[Fact]
	public void SmallHorizontalStepsBecomeLargeOnes()
	{
		Run(() =>
		{
			// Mono lays the grid out anew, scrolled back to the left, when an edit ends during a scroll.
			grid.EndEdit(grid.TableStyles[0].GridColumnStyles[0], 0, false);
			int left = grid.GetCellBounds(0, 0).Left;
			// A small step right to 5 moves the columns 80 pixels. With the bar set to 200, a
			// small step left to 195 lands at 195, and the same step again lands at 115, 80 pixels
			// less.
			grid.HScroll(ScrollEventType.SmallIncrement, 5);
			Assert.Equal(left - 80, grid.GetCellBounds(0, 0).Left);
			grid.HBar.Value = 200;
			grid.HScroll(ScrollEventType.SmallDecrement, 195);
			Assert.Equal(left - 195, grid.GetCellBounds(0, 0).Left);
			grid.HScroll(ScrollEventType.SmallDecrement, 195);
			Assert.Equal(left - 115, grid.GetCellBounds(0, 0).Left);
			return Task.CompletedTask;
		});
	}

	[Fact]
	public void KBSendPressesInOrderAndReleasesInReverse()
	{
		Run(async () =>
		{
			list.Visible = true;
			list.Focus();
			// Virtual-key codes 116 to 118 arrive as F5 to F7, so the three calls give 2 + 4 + 6 =
			// 12 events.
			WjDataGrid.KB.Send(116);
			WjDataGrid.KB.Send(116, 117);
			WjDataGrid.KB.Send(116, 117, 118);
			await Until(() => listKeys.Count == 12);
			Assert.Equal(new[] { "down F5", "up F5",
				"down F5", "down F6", "up F6", "up F5",
				"down F5", "down F6", "down F7", "up F7", "up F6", "up F5" }, listKeys);
			listKeys.Clear();
			WjDataGrid.KB.CaptureForm();
			// On OS major versions above 4, only a PrintScreen key-down is expected; otherwise
			// Menu wraps a full PrintScreen press and release.
			var expected = Environment.OSVersion.Version.Major > 4 ? new[] { "down PrintScreen" } : new[] { "down Menu", "down PrintScreen", "up PrintScreen", "up Menu" };
			await Until(() => listKeys.Count >= expected.Length);
			Assert.Equal(expected, listKeys);
		});
	}
}
