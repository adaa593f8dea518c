/*
 * Saves the in-memory project records held by tblQueryData into a Microsoft Access .mdb file
 * through the Jet OLE DB provider. WriteProjectToDatabase records the target path, copies a
 * template database into place when the file is missing, and then calls WriteToAccess. That method
 * drops and recreates tblQuery, copies every node into a DataTable with matching columns, clears
 * the nodes, and inserts the rows through a data adapter. Errors are reported in message boxes
 * rather than thrown to the caller.
 */
using System;
using System.Data;
using System.Data.OleDb;
using System.Windows.Forms;
using System.IO;

namespace Keystone
{
	class Database
	{
		/// <summary>
		/// Shared between calls: set by WriteProjectToDatabase and read later by WriteToAccess to
		/// build the connection string.
		/// </summary>
		private static string databaseFilepath = "";
		/// <summary>
		/// The names below are used both in the CREATE TABLE text and as DataTable column names, so
		/// they must stay identical in both places for the adapter to match columns.
		/// </summary>
		private static string QueryTitle = "tblQuery";
		private static string CategoryTitle = "Category";
		private static string BlocknameTitle = "Blockname";
		private static string TypeTitle = "Type";
		private static string RategroupTitle = "Rategroup";
		private static string DescriptionTitle = "Description";
		private static string GroupTitle = "Group_";
		private static string UsageTitle = "Usage_";
		private static string UnitsTitle = "Units_";
		private static string SheetCategoryTitle = "SheetCategory";
		private static string SheetDescriptionTitle = "SheetDescription";
		private static string ModuleTitle = "Module_";
		private static string SheetTitle = "Sheet";
		private static string x1Title = "x1";
		private static string y1Title = "y1";
		private static string IsHardwareBlockTitle = "IsHardwareBlock";
		private static string NameTitle = "Name";
		private static string FieldValueTitle = "FieldValue";
		private static string HideTitle = "Hide";
		private static string ShowUnitsTitle = "ShowUnits";
		private static string LinkedTitle = "Linked";
		private const string SaveTitle = "Save Project to Database";
		private const string BaseConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data source= ";

		public void WriteProjectToDatabase(string FilePath)
		{
			// Stored before the existence check so that WriteToAccess opens the file that was just
			// checked or created.
			databaseFilepath = FilePath;
			if (!File.Exists(databaseFilepath))
			{
				// If no template could be copied, nothing is written.
				if (!CreateDatabaseFile(databaseFilepath))
					return;
			}

			WriteToAccess();
		}

		/// <summary>
		/// Returns true only when the template was found and copied. If the copy throws, the error
		/// message is shown, then execution falls through to the "not found" message and returns
		/// false, so the user sees two boxes.
		/// </summary>
		private bool CreateDatabaseFile(string path)
		{
			try
			{
				// Try to copy template file in EXE directory
				string templatePath = Application.StartupPath + "\\" + "TemplateDatabase.mdb";
				if (File.Exists(templatePath)) // copy template database
				{
					File.Copy(templatePath, path);
					return true;
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show("Unable to copy template database: " + ex.Message, SaveTitle, MessageBoxButtons.OK, MessageBoxIcon.Information);
			}
			MessageBox.Show("TemplateDatabase.mdb not found in the folder with keystone.exe. Database not built.", SaveTitle, MessageBoxButtons.OK, MessageBoxIcon.Information);
			return false;
		}

		private void NewTables(OleDbConnection conn)
		{
			try
			{
				OleDbCommand cmd = conn.CreateCommand();
				// Existing rows are discarded because the table is rebuilt on every save.
				cmd.CommandText = "DROP TABLE tblQuery";
				try
				{
					// An error here, for example when the table does not exist yet, is ignored so
					// that the CREATE still runs.
					cmd.ExecuteNonQuery();
				}
				catch (OleDbException) {}

				// query table
				cmd.CommandText = "CREATE TABLE tblQuery (" + 
					CategoryTitle + " VARCHAR(40), " +
					BlocknameTitle + " VARCHAR(40), " +
					TypeTitle + " VARCHAR(20), " +
					RategroupTitle + " VARCHAR(10), " +
					DescriptionTitle + " VARCHAR(150), " +
					GroupTitle + " VARCHAR(40), " +
					UsageTitle + " VARCHAR(40), " +
					UnitsTitle + " VARCHAR(40), " +
					SheetCategoryTitle + " VARCHAR(40), " +
					SheetDescriptionTitle + " VARCHAR(40), " +
					ModuleTitle + " VARCHAR(40), " +
					SheetTitle + " INT, " +
					x1Title + " INT, " +
					y1Title + " INT, " +
					IsHardwareBlockTitle + " BIT, " +
					NameTitle + " VARCHAR(40), " +
					FieldValueTitle + " VARCHAR(40), " +
					HideTitle + " BIT, " +
					ShowUnitsTitle + " BIT, " +
					LinkedTitle + " BIT)";
				// The VARCHAR widths here are the lengths that WriteToAccess truncates each string
				// to.
				cmd.ExecuteNonQuery();
			}
			catch (Exception ex)
			{
				MessageBox.Show("Error configuring database: " + ex.Message, SaveTitle, MessageBoxButtons.OK, MessageBoxIcon.Information);
			}
		}

		/// <summary>
		/// typeString is a short name under System, so "Int32" resolves to System.Int32.
		/// </summary>
		private DataColumn NewDataColumn(string typeString, string label)
		{
			DataColumn retVal = new DataColumn();
			retVal.DataType = System.Type.GetType("System." + typeString);
			retVal.ColumnName = label;
			retVal.ReadOnly = true;
			return retVal;
		}

		private void WriteToAccess()
		{
			using (OleDbConnection conn = new OleDbConnection(BaseConnectionString + databaseFilepath))
			{
				try
				{
					// The table is recreated on this open connection before the adapter's SELECT
					// runs against it.
					conn.Open();
					NewTables(conn);

					DataTable tblQuery = new DataTable(QueryTitle);
					tblQuery.Columns.Add(NewDataColumn("String", CategoryTitle));
					tblQuery.Columns.Add(NewDataColumn("String", BlocknameTitle));
					tblQuery.Columns.Add(NewDataColumn("String", TypeTitle));
					tblQuery.Columns.Add(NewDataColumn("String", RategroupTitle));
					tblQuery.Columns.Add(NewDataColumn("String", DescriptionTitle));
					tblQuery.Columns.Add(NewDataColumn("String", GroupTitle));
					tblQuery.Columns.Add(NewDataColumn("String", UsageTitle));
					tblQuery.Columns.Add(NewDataColumn("String", UnitsTitle));
					tblQuery.Columns.Add(NewDataColumn("String", SheetCategoryTitle));
					tblQuery.Columns.Add(NewDataColumn("String", SheetDescriptionTitle));
					tblQuery.Columns.Add(NewDataColumn("String", ModuleTitle));
					tblQuery.Columns.Add(NewDataColumn("Int32", SheetTitle));
					tblQuery.Columns.Add(NewDataColumn("Int32", x1Title));
					tblQuery.Columns.Add(NewDataColumn("Int32", y1Title));
					tblQuery.Columns.Add(NewDataColumn("Boolean", IsHardwareBlockTitle));
					tblQuery.Columns.Add(NewDataColumn("String", NameTitle));
					tblQuery.Columns.Add(NewDataColumn("String", FieldValueTitle));
					tblQuery.Columns.Add(NewDataColumn("Boolean", HideTitle));
					tblQuery.Columns.Add(NewDataColumn("Boolean", ShowUnitsTitle));
					tblQuery.Columns.Add(NewDataColumn("Boolean", LinkedTitle));
					// Each record becomes one row. Strings are cut to their column width, so a
					// 55-character Category keeps only its first 40 characters.
					foreach (tblQueryData rec in tblQueryData.Nodes)
					{	
						DataRow row = tblQuery.NewRow(); 
						row[CategoryTitle] = rec.Category.Substring(0, Math.Min(40, rec.Category.Length));
						row[BlocknameTitle] = rec.Blockname.Substring(0, Math.Min(40, rec.Blockname.Length));
						row[TypeTitle] = rec.Type.Substring(0, Math.Min(20, rec.Type.Length));
						// Optional text fields are set only when non-empty; otherwise the cell
						// stays DBNull and is stored as NULL. A null string anywhere here throws,
						// which the catch below reports.
						if (rec.Rategroup.Length > 0)
							row[RategroupTitle] = rec.Rategroup.Substring(0, Math.Min(10, rec.Rategroup.Length));
						if (rec.Description.Length > 0)
							row[DescriptionTitle] = rec.Description.Substring(0, Math.Min(150, rec.Description.Length));
						if (rec.Group.Length > 0)
							row[GroupTitle] = rec.Group.Substring(0, Math.Min(40, rec.Group.Length));
						if (rec.Usage.Length > 0)
							row[UsageTitle] = rec.Usage.Substring(0, Math.Min(40, rec.Usage.Length));
						if (rec.Units.Length > 0)
							row[UnitsTitle] = rec.Units.Substring(0, Math.Min(40, rec.Units.Length));
						if (rec.SheetCategory.Length > 0)
							row[SheetCategoryTitle] = rec.SheetCategory.Substring(0, Math.Min(40, rec.SheetCategory.Length));
						if (rec.SheetDescription.Length > 0)
							row[SheetDescriptionTitle] = rec.SheetDescription.Substring(0, Math.Min(40, rec.SheetDescription.Length));
						// Module and Name are always assigned, even when empty, unlike the
						// optional fields above.
						row[ModuleTitle] = rec.Module.Substring(0, Math.Min(40, rec.Module.Length));
						row[SheetTitle] = rec.Sheet;
						row[x1Title] = rec.Position.X;
						row[y1Title] = rec.Position.Y;
						row[IsHardwareBlockTitle] = rec.IsHardwareBlock;
						row[NameTitle] = rec.Name.Substring(0, Math.Min(40, rec.Name.Length));
						if (rec.FieldValue.Length > 0)
							row[FieldValueTitle] = rec.FieldValue.Substring(0, Math.Min(40, rec.FieldValue.Length));
						row[HideTitle] = rec.Hide;
						row[ShowUnitsTitle] = rec.ShowUnits;
						row[LinkedTitle] = rec.Linked;
						tblQuery.Rows.Add(row);
					}
					// The nodes are cleared once they are copied into the DataTable, before the
					// database write runs.
					tblQueryData.ClearNodes();

					OleDbCommand cmd = conn.CreateCommand();
					cmd.CommandText = "SELECT * from " + QueryTitle;
					OleDbDataAdapter da = new OleDbDataAdapter(cmd);
					// Constructing the builder attaches it to the adapter, so Update can generate
					// INSERT commands from the SELECT schema. Every row is in the Added state, so
					// each one becomes an INSERT.
					OleDbCommandBuilder bld = new OleDbCommandBuilder(da);
					da.Update(tblQuery);
				}
				catch (Exception ex)
				{
					MessageBox.Show("Database error: " + ex.Message, SaveTitle, MessageBoxButtons.OK, MessageBoxIcon.Error);
				}
			}
		}
	}
}
