/*
 * Event arguments carrying three unchecked integers: Used, Total and LeftDay.
 */
using System;
using System.Windows.Forms;

namespace quameVik.Android
{
	public class AirDataFlowArgs: EventArgs {
		public int Used { get; set; }

		public int Total { get; set; }

		public int LeftDay { get; set; }
	}
}
