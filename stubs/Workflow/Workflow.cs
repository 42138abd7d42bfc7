// Stand-in for the workflow runtime (Windows Workflow Foundation), which Mono lacks, with only the members
// the workflow parts and examples/WorkflowHost call. It does the real work: a sequential workflow runs its
// child activities in order, a code activity raises ExecuteCode, and a disabled activity is skipped.
using System;
using System.Collections.Generic;

namespace System.Workflow.ComponentModel.Compiler
{
    [AttributeUsage(AttributeTargets.Class)]
    public sealed class WorkflowMarkupSourceAttribute : Attribute
    {
        public WorkflowMarkupSourceAttribute(string fileName, string md5Digest)
        {
        }
    }
}

namespace System.Workflow.ComponentModel
{
    public abstract class Activity
    {
        public string Name { get; set; }

        public bool Enabled { get; set; } = true;

        internal void Run()
        {
            if (Enabled)
                Execute();
        }

        protected abstract void Execute();
    }
}

namespace System.Workflow.Activities
{
    using System.Workflow.ComponentModel;

    public class CodeActivity : Activity
    {
        public event EventHandler ExecuteCode;

        protected override void Execute()
        {
            if (ExecuteCode != null)
                ExecuteCode(this, EventArgs.Empty);
        }
    }

    public class SequentialWorkflowActivity : Activity
    {
        private readonly List<Activity> activities = new List<Activity>();

        public IList<Activity> Activities
        {
            get { return activities; }
        }

        public object DynamicUpdateCondition { get; set; }

        protected override void Execute()
        {
            foreach (Activity activity in activities)
                activity.Run();
        }
    }
}

namespace System.Workflow.Runtime
{
    using System.Workflow.ComponentModel;

    public class WorkflowRuntime
    {
        public WorkflowInstance CreateWorkflow(Type workflowType)
        {
            return new WorkflowInstance((Activity)Activator.CreateInstance(workflowType));
        }
    }

    public class WorkflowInstance
    {
        private readonly Activity workflow;

        internal WorkflowInstance(Activity workflow)
        {
            this.workflow = workflow;
        }

        /// <summary>
        /// Runs the workflow to its end on the calling thread.
        /// </summary>
        public void Start()
        {
            workflow.Run();
        }
    }
}
