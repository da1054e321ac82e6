// Stand-in for MicroStation, a CAD system that is not to be had here: the elements of a model,
// the scans over them and the criteria that choose them by level.
using System;
using System.Collections.Generic;

namespace MicroStationDGN
{
	public class ElementClass : _Element
	{
		private readonly DesignFileClass designFile;

		internal ElementClass(DesignFileClass designFile, Level level, int color, LineStyle lineStyle, int weight)
		{
			this.designFile = designFile;
			Level = level;
			Color = color;
			LineStyle = lineStyle;
			LineWeight = weight;
		}

		public Level Level { get; set; }

		public int Color { get; set; }

		public LineStyle LineStyle { get; set; }

		public int LineWeight { get; set; }

		public void Rewrite()
		{
			designFile.Save();
		}
	}

	public class ElementEnumeratorClass : ElementEnumerator
	{
		private readonly List<ElementClass> elements;
		private int index = -1;

		internal ElementEnumeratorClass(List<ElementClass> elements)
		{
			this.elements = elements;
		}

		public bool MoveNext()
		{
			index++;
			return index < elements.Count;
		}

		public _Element Current
		{
			get { return elements[index]; }
		}
	}

	// Every level is included until ExcludeAllLevels; then only those named by IncludeLevel.
	public class ElementScanCriteriaClass : ElementScanCriteria
	{
		private bool allLevelsExcluded;
		private readonly List<Level> includedLevels = new List<Level>();

		public void ExcludeAllLevels()
		{
			allLevelsExcluded = true;
			includedLevels.Clear();
		}

		public void IncludeLevel(Level Level)
		{
			includedLevels.Add(Level);
		}

		internal bool Includes(Level level)
		{
			return !allLevelsExcluded || includedLevels.Contains(level);
		}
	}
}
