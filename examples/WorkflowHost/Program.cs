// Example host: does the workflow runtime host's part, running each of the four workflow classes after
// naming it.
using System;
using System.Workflow.Runtime;

namespace WorkflowHost
{
    static class Program
    {
        static void Main()
        {
            WorkflowRuntime runtime = new WorkflowRuntime();
            Type[] workflows = { typeof(WorkFlow1.MySequential), typeof(WorkFlow1.Workflow2),
                typeof(ActivityLibrary1.Workflow1), typeof(WorkflowLibrary1.Workflow1) };
            foreach (Type workflow in workflows)
            {
                Console.WriteLine(workflow.FullName + ":");
                runtime.CreateWorkflow(workflow).Start();
            }
        }
    }
}
