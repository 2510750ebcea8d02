// Stand-in for ScintillaNET.Scintilla (a code editor control): a plain RichTextBox.
namespace ScintillaNET
{
	public class Scintilla : System.Windows.Forms.RichTextBox
	{
	}
}
