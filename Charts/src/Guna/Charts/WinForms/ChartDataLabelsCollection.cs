/*
 * Adds a second, separate Invalidated event to a collection of ChartDataLabels items. Handlers
 * attached through a ChartDataLabelsCollection reference land in this class's list, and handlers
 * attached through the base type land in the base list. OnInvalidated fires both lists.
 */
namespace Guna.Charts.WinForms
{
    /// <summary>
    /// Keeps its own Invalidated handler list, separate from the one declared in
    /// ChartElementCollectionBase; an invalidation notifies both.
    /// </summary>
    public class ChartDataLabelsCollection : ChartElementCollectionBase<ChartDataLabels>
    {
        private System.EventHandler invalidatedHandler;

        public event System.EventHandler Invalidated
        {
            // Compare-exchange retry: the combined delegate is stored only if the field still
            // holds the value read, so concurrent subscribers do not overwrite each other.
            add
            {
                System.EventHandler original;
                System.EventHandler current = invalidatedHandler;

                do
                {
                    original = current;
                    current = System.Threading.Interlocked.CompareExchange(ref invalidatedHandler, (System.EventHandler)System.Delegate.Combine(original, value), original);
                }
                while (current != original);
            }

            remove
            {
                System.EventHandler original;
                System.EventHandler current = invalidatedHandler;

                do
                {
                    original = current;
                    current = System.Threading.Interlocked.CompareExchange(ref invalidatedHandler, (System.EventHandler)System.Delegate.Remove(original, value), original);
                }
                while (current != original);
            }
        }

        protected override void OnInvalidated(System.EventArgs e)
        {
            // Base handlers run first, then this class's. A handler added through both references
            // is called twice.
            base.OnInvalidated(e);
            invalidatedHandler?.Invoke(this, e);
        }
    }
}
