// Stand-in for Microsoft.WindowsAPICodePack.Taskbar (Windows API Code Pack), which NuGet does not serve here.
// It stands in for the Windows taskbar button's progress display, which this host does not have:
// it only keeps the state and value the updater gives it, in properties. Written from the updater's calls.
namespace Microsoft.WindowsAPICodePack.Taskbar
{
    public enum TaskbarProgressBarState
    {
        NoProgress,
        Normal
    }

    public class TaskbarManager
    {
        public static TaskbarManager Instance { get; } = new TaskbarManager();

        public TaskbarProgressBarState State { get; private set; }
        public int Value { get; private set; }
        public int Maximum { get; private set; }

        public void SetProgressState(TaskbarProgressBarState state)
        {
            State = state;
        }

        public void SetProgressValue(int currentValue, int maximumValue)
        {
            Value = currentValue;
            Maximum = maximumValue;
        }
    }
}
