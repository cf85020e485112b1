// Caller's part: a WjDataGrid on a small table whose Code column is hidden (width 0), with a
// drop-down list for the Unit column; Enter in the list (F16) puts its choice into the cell.
using System.Data;
using System.Drawing;
using System.Windows.Forms;

static class Program
{
	static void Main()
	{
		var table = new DataTable("Items");
		foreach (var name in new[] { "Name", "Unit", "Code", "Qty" })
			table.Columns.Add(name);
		table.Rows.Add("Apples", "kg", "A1", "3");
		table.Rows.Add("Pears", "box", "P2", "1");
		table.Rows.Add("Plums", "kg", "P3", "5");

		// As the tests show, KeyEnterMode 1 makes Enter move down a row rather than right.
		var grid = new WjDataGrid.WjDataGrid { Dock = DockStyle.Fill, KeyEnterMode = 1 };
		var style = new DataGridTableStyle { MappingName = table.TableName };
		foreach (DataColumn column in table.Columns)
			style.GridColumnStyles.Add(new DataGridTextBoxColumn { MappingName = column.ColumnName, HeaderText = column.ColumnName, Width = column.ColumnName == "Code" ? 0 : 150 });
		grid.TableStyles.Add(style);
		grid.DataSource = table.DefaultView;

		var list = new ListBox { Visible = false, Size = new Size(150, 60) };
		list.Items.AddRange(new object[] { "kg", "box", "piece" });
		grid.Controls.Add(list);
		// The list is both a child of the grid and held in HshList under "1", the way the tests
		// join a list to column 1.
		grid.HshList["1"] = list;
		grid.CurrentCellChanged += (s, e) =>
		{
			bool unit = grid.CurrentCell.ColumnNumber == 1;
			// ListShow 1 lets Down move into the list while on Unit; 0 keeps arrow keys in the
			// grid elsewhere.
			grid.ListShow = unit ? 1 : 0;
			// The list sits 20 pixels below the top-left corner of the current cell.
			list.Location = Point.Add(grid.GetCellBounds(grid.CurrentCell).Location, new Size(0, 20));
			list.Visible = unit;
		};
		list.KeyDown += (s, e) =>
		{
			if (e.KeyCode == Keys.F16 && list.SelectedItem != null)
			{
				// The open edit of the Unit cell is ended with abort set before the chosen item is
				// written through the grid's indexer.
				grid.EndEdit(style.GridColumnStyles[1], grid.CurrentRowIndex, true);
				grid[grid.CurrentCell] = list.SelectedItem;
				grid.Focus();
			}
		};

		var next = new Button { Text = "Next cell", Dock = DockStyle.Bottom };
		// From Unit, the hidden Code column is skipped, so the next cell is Qty.
		next.Click += (s, e) => grid.SetNextCell();
		var form = new Form { Text = "WjDataGrid example", ClientSize = new Size(420, 220) };
		form.Controls.Add(grid);
		form.Controls.Add(next);
		Application.Run(form);
	}
}
