using System.Collections.Generic;
using System.Windows.Forms;

namespace quameVik.Android;

/// <summary>
/// The undo of a text box: it keeps each text the box had (with its caret) and Undo puts the last one back.
/// </summary>
public class Undoer
{
    private readonly TextBoxBase mBox;
    private readonly Stack<KeyValuePair<string, int>> mHistory = new Stack<KeyValuePair<string, int>>();
    private string mText;
    private int mCaret;
    private bool mUndoing;

    public Undoer(TextBoxBase box)
    {
        mBox = box;
        mText = box.Text;
        box.TextChanged += (s, e) =>
        {
            if (!mUndoing && mBox.Text != mText)
                mHistory.Push(new KeyValuePair<string, int>(mText, mCaret));
            mText = mBox.Text;
            mCaret = mBox.SelectionStart;
        };
        box.KeyUp += (s, e) => mCaret = mBox.SelectionStart;
        box.MouseUp += (s, e) => mCaret = mBox.SelectionStart;
    }

    public bool CanUndo => mHistory.Count > 0;

    public void Undo()
    {
        if (!CanUndo)
            return;
        KeyValuePair<string, int> last = mHistory.Pop();
        mUndoing = true;
        mBox.Text = last.Key;
        mBox.SelectionStart = System.Math.Min(last.Value, mBox.TextLength);
        mUndoing = false;
    }
}
