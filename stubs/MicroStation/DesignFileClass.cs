// Stand-in for MicroStation, a CAD system that is not to be had here: a drawing (.dgn, .dwg and
// .dxf alike) is a UTF-8 text file, one record a line, its fields split by tabs:
//   level<TAB>name<TAB>color<TAB>line style<TAB>weight
//   element<TAB>level name<TAB>color<TAB>line style<TAB>weight
// Blank lines are skipped. Changes stay in memory until Save, Close, Levels.Rewrite, an element's
// Rewrite or Application.Quit writes the whole file back.
using System;
using System.Collections.Generic;
using System.IO;
using System.Text;

namespace MicroStationDGN
{
	public class DesignFileClass : DesignFile
	{
		private readonly ApplicationClass application;
		private readonly string fileName;
		internal readonly LevelsClass LevelList;
		internal readonly ModelReferenceClass Model;

		internal DesignFileClass(ApplicationClass application, string fileName)
		{
			this.application = application;
			this.fileName = fileName;
			LevelList = new LevelsClass(this);
			Model = new ModelReferenceClass();
			foreach (string line in File.ReadAllLines(fileName, Encoding.UTF8))
			{
				if (line.Trim().Length == 0)
				{
					continue;
				}
				string[] fields = line.Split('\t');
				if (fields.Length != 5)
				{
					throw new FormatException("Not a drawing record: " + line);
				}
				int color = int.Parse(fields[2]);
				LineStyleClass lineStyle = new LineStyleClass(fields[3]);
				int weight = int.Parse(fields[4]);
				if (fields[0] == "level")
				{
					LevelList.Add(new LevelClass(this, fields[1], color, lineStyle, weight));
				}
				else if (fields[0] == "element")
				{
					Model.Elements.Add(new ElementClass(this, (Level)LevelList[fields[1]], color, lineStyle, weight));
				}
				else
				{
					throw new FormatException("Not a drawing record: " + line);
				}
			}
		}

		public Levels Levels
		{
			get { return LevelList; }
		}

		public LineStyle LineStyles(string Name)
		{
			return new LineStyleClass(Name);
		}

		public Level AddNewLevel(string LevelName)
		{
			LevelClass level = new LevelClass(this, LevelName, 0, new LineStyleClass("0"), 0);
			LevelList.Add(level);
			return level;
		}

		// A level in use stays where it is, without error.
		public void DeleteLevel(Level Level)
		{
			if (!Level.IsInUse)
			{
				LevelList.Remove(Level);
			}
		}

		public void Save()
		{
			StringBuilder text = new StringBuilder();
			foreach (Level level in LevelList)
			{
				text.Append(Record("level", level.Name, level.ElementColor, level.ElementLineStyle, level.ElementLineWeight));
			}
			foreach (ElementClass element in Model.Elements)
			{
				text.Append(Record("element", element.Level.Name, element.Color, element.LineStyle, element.LineWeight));
			}
			File.WriteAllText(fileName, text.ToString(), new UTF8Encoding(false));
		}

		private static string Record(string kind, string name, int color, LineStyle lineStyle, int weight)
		{
			return string.Join("\t", new string[] { kind, name, color.ToString(), lineStyle.Name, weight.ToString() }) + "\n";
		}

		public void Close()
		{
			Save();
			application.Closed(this);
		}
	}

	// The one model of a design file: its elements in file order.
	public class ModelReferenceClass : ModelReference
	{
		internal readonly List<ElementClass> Elements = new List<ElementClass>();

		// The elements are taken at the call, so RemoveElement may run while they are walked.
		public ElementEnumerator Scan(ElementScanCriteria Criteria)
		{
			ElementScanCriteriaClass criteria = (ElementScanCriteriaClass)Criteria;
			return new ElementEnumeratorClass(Elements.FindAll(element => criteria.Includes(element.Level)));
		}

		public void RemoveElement(_Element Element)
		{
			Elements.Remove((ElementClass)Element);
		}

		internal bool Uses(Level level)
		{
			return Elements.Exists(element => element.Level == level);
		}
	}
}
