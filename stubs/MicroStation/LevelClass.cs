// Stand-in for MicroStation, a CAD system that is not to be had here: the levels of a drawing in
// file order, and its line styles by name.
using System;
using System.Collections;
using System.Collections.Generic;

namespace MicroStationDGN
{
	public class LevelsClass : Levels
	{
		private readonly DesignFileClass designFile;
		private readonly List<Level> levels = new List<Level>();

		internal LevelsClass(DesignFileClass designFile)
		{
			this.designFile = designFile;
		}

		internal void Add(Level level)
		{
			levels.Add(level);
		}

		internal void Remove(Level level)
		{
			levels.Remove(level);
		}

		public IEnumerator GetEnumerator()
		{
			return levels.ToArray().GetEnumerator();
		}

		public void Refresh()
		{
			throw new NotSupportedException();
		}

		public void Rewrite()
		{
			designFile.Save();
		}

		public int Count
		{
			get { return levels.Count; }
		}

		// A name, or a 1-based index; a name that is not there throws.
		public Level this[object Index]
		{
			get
			{
				if (!(Index is string))
				{
					return levels[Convert.ToInt32(Index) - 1];
				}
				Level level = Find((string)Index, null);
				if (level == null)
				{
					throw new ArgumentException("No level named " + Index);
				}
				return level;
			}
		}

		// The next level of that name after the one previously found; null when there is none.
		public Level Find(string Name, Level PreviouslyFoundLevel = null)
		{
			int start = PreviouslyFoundLevel == null ? 0 : levels.IndexOf(PreviouslyFoundLevel) + 1;
			for (int i = start; i < levels.Count; i++)
			{
				if (levels[i].Name == Name)
				{
					return levels[i];
				}
			}
			return null;
		}
	}

	public class LevelClass : Level
	{
		private readonly DesignFileClass designFile;

		internal LevelClass(DesignFileClass designFile, string name, int color, LineStyle lineStyle, int weight)
		{
			this.designFile = designFile;
			Name = name;
			ElementColor = color;
			ElementLineStyle = lineStyle;
			ElementLineWeight = weight;
		}

		public string Name { get; set; }

		public int ElementColor { get; set; }

		public LineStyle ElementLineStyle { get; set; }

		public int ElementLineWeight { get; set; }

		// A level is in use while an element is on it.
		public bool IsInUse
		{
			get { return designFile.Model.Uses(this); }
		}

		public bool IsInUseWithinModel(ModelReference Model)
		{
			return ((ModelReferenceClass)Model).Uses(this);
		}

		public void let_ElementLineStyle(LineStyle pVal)
		{
			ElementLineStyle = pVal;
		}

		public void _GetLevelData(ref int pVal, int Size)
		{
			throw new NotSupportedException();
		}

		public void let_OverrideLineStyle(LineStyle pVal)
		{
			throw new NotSupportedException();
		}

		public Array GetUserAttributeData(int AttributeID)
		{
			throw new NotSupportedException();
		}

		public short DeleteUserAttributeData(int AttributeID, short Index)
		{
			throw new NotSupportedException();
		}
	}

	public class LineStyleClass : LineStyle
	{
		internal LineStyleClass(string name)
		{
			Name = name;
		}

		public string Name { get; private set; }
	}
}
