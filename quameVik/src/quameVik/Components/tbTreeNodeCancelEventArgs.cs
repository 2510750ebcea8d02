/*
 * Carries event data for an operation on a tbTreeNode that a handler may cancel. It inherits the
 * Cancel flag from CancelEventArgs, which a handler sets to true to stop the operation.
 */
namespace quameVik.Components
{
	public class tbTreeNodeCancelEventArgs : System.ComponentModel.CancelEventArgs
	{
        /// <summary>
        /// NoInlining makes the JIT keep this member, like each accessor below, as a separate call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public tbTreeNodeCancelEventArgs(string strNewText, string strOldText, tbTreeNode node) : base()
		{
		}
		
	    private string newText;
		
	    private string oldText;
		
	    private tbTreeNode treeNode;
		
	    public string NewText {
	        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	        get { return null; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { }
	    }
		
	    public string OldText {
	        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	        get { return null; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { }
	    }
		
	    public tbTreeNode Node {
	        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	        get { return null; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
            set { }
	    }
	}
	
}
