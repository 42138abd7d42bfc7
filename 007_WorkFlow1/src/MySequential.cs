using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Workflow.ComponentModel;
using System.Workflow.Runtime;
using System.Workflow.Activities;
namespace WorkFlow1
{
	/// <summary>
	/// Description for MySequential.
	/// </summary>
	public class MySequential : SequentialWorkflowActivity
	{
		public MySequential()
		{
			// This runs on every construction, so each instance starts disabled, with
			// DynamicUpdateCondition cleared.
			InitializeComponent();
		}

		private void MyCode1(object sender, EventArgs e)
		{
		    Console.WriteLine("I am code1");
        }
		
		
		#region Workflow Designer generated code


		/// <summary>
		/// The DebuggerNonUserCode attribute makes the debugger step over this method, so
		/// breakpoints here may not be hit with Just My Code on.
		/// </summary>
		[System.Diagnostics.DebuggerNonUserCode]
		private void InitializeComponent()
		{
			this.Enabled = false;
		    this.DynamicUpdateCondition = null;
		}
		#endregion
	}
}
