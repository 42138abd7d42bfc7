/*
 * Prints a greeting, then blocks on ReadLine until Enter so the console window stays open.
 */
namespace InterviewQuestions
{
    public class EntryPoint
    {
        public static void Main()
        {
            System.Console.WriteLine("Hello from Interview Question series");
            System.Console.ReadLine();
        }
    }
}
