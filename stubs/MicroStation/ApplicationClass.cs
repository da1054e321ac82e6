// Stand-in for MicroStation, a CAD system that is not to be had here: the application that the
// program drives through the automation library. It opens no window and no dialog.
using System;
using System.Collections.Generic;

namespace MicroStationDGN
{
	public class ApplicationClass : Application
	{
		private DesignFileClass activeDesignFile;
		private readonly List<IModalDialogEvents> modalDialogEventsHandlers = new List<IModalDialogEvents>();

		public bool Visible { get; set; }

		// Reads the file and makes it the active design file in place of the one open before;
		// while the application is visible, the one line printed stands for the shown file.
		public DesignFile OpenDesignFile(string DesignFileName)
		{
			activeDesignFile = new DesignFileClass(this, DesignFileName);
			if (Visible)
			{
				Console.WriteLine("MicroStation: " + DesignFileName);
			}
			return activeDesignFile;
		}

		public DesignFile ActiveDesignFile
		{
			get { return activeDesignFile; }
		}

		public ModelReference ActiveModelReference
		{
			get { return activeDesignFile == null ? null : activeDesignFile.Model; }
		}

		// No level takes a negative color or weight, nor the line style named ByLevel.
		public int ByLevelColor
		{
			get { return -1; }
		}

		public LineStyle ByLevelLineStyle
		{
			get { return new LineStyleClass("ByLevel"); }
		}

		public int ByLevelLineWeight
		{
			get { return -1; }
		}

		public void Quit()
		{
			if (activeDesignFile != null)
			{
				activeDesignFile.Close();
			}
		}

		internal void Closed(DesignFileClass designFile)
		{
			if (activeDesignFile == designFile)
			{
				activeDesignFile = null;
			}
		}

		public void AddModalDialogEventsHandler(IModalDialogEvents EventHandler)
		{
			modalDialogEventsHandlers.Add(EventHandler);
		}

		public void RemoveModalDialogEventsHandler(IModalDialogEvents EventHandler)
		{
			modalDialogEventsHandlers.Remove(EventHandler);
		}
	}
}
