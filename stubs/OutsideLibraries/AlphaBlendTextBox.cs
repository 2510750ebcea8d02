// Stand-in for ZBobb.AlphaBlendTextBox (a text box drawn over a translucent background): a plain
// TextBox.
namespace ZBobb
{
	public class AlphaBlendTextBox : System.Windows.Forms.TextBox
	{
	}
}
