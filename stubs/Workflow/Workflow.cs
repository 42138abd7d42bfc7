// Stand-in for the workflow runtime (Windows Workflow Foundation), which Mono lacks, with the names the
// workflow parts use and only the members they and examples/WorkflowHost call. It does the real work: a
// sequential workflow runs its child activities in order, a Code activity raises ExecuteCode, and a
// commented activity is skipped.
using System;
using System.Collections.Generic;

namespace System.Workflow.ComponentModel
{
    [AttributeUsage(AttributeTargets.Class)]
    public sealed class WorkflowMarkupSourceAttribute : Attribute
    {
        public WorkflowMarkupSourceAttribute(string fileName, string md5Digest)
        {
        }
    }

    public abstract class Activity
    {
        public string ID { get; set; }

        public bool Commented { get; set; }

        internal void Run()
        {
            if (!Commented)
                Execute();
        }

        protected abstract void Execute();
    }
}

namespace System.Workflow.Activities
{
    using System.Workflow.ComponentModel;

    public class Code : Activity
    {
        public event EventHandler ExecuteCode;

        protected override void Execute()
        {
            if (ExecuteCode != null)
                ExecuteCode(this, EventArgs.Empty);
        }
    }

    public class SequentialWorkflow : Activity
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
