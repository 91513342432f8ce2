/*
 * Typed collection over CollectionBase that subscribes to each item's Invalidated event when the
 * item enters and unsubscribes when it leaves. Any item invalidation is re-raised as the
 * collection's own Invalidated event, as is any change to its contents. The CollectionBase hooks
 * keep subscriptions in step for single-item edits and Clear. AddRange and SetFrom write to
 * InnerList directly, which skips those hooks. They subscribe items themselves and raise one
 * Invalidated at the end through OnAddRangeComplete.
 */
using System.Collections.Generic;

using Guna.Charts.Interfaces;

namespace Guna.Charts.WinForms
{
    /// <summary>
    /// Because it implements IChartElement, a collection can itself be passed to another
    /// collection's RegisterElement.
    /// </summary>
    public abstract class ChartElementCollectionBase<T> : System.Collections.CollectionBase, IChartElement
    {
        private System.EventHandler invalidatedHandler;

        public event System.EventHandler Invalidated
        {
            // Lock-free subscribe: the combined delegate replaces the field only if nothing
            // changed it since it was read. Otherwise the loop retries with the newer value.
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

        public void Invalidate()
        {
            OnInvalidated(System.EventArgs.Empty);
        }

        /// <summary>
        /// Moves the subscription from oldElement to newElement. It returns false when both are the
        /// same reference, including both null, so nothing is doubled or dropped.
        /// </summary>
        internal bool RegisterElement(IChartElement oldElement, IChartElement newElement)
        {
            if (oldElement != newElement)
            {
                if (oldElement != null) oldElement.Invalidated -= InvalidateHandler;
                if (newElement != null) newElement.Invalidated += InvalidateHandler;
                return true;
            }
            return false;
        }

        internal bool UnregisterElement(IChartElement element)
        {
            if (element != null)
            {
                element.Invalidated -= InvalidateHandler;
                return true;
            }
            return false;
        }

        /// <summary>
        /// No duplicate check: registering the same element twice makes each of its invalidations
        /// reach this collection twice.
        /// </summary>
        internal bool RegisterElement(IChartElement element)
        {
            if (element != null)
            {
                element.Invalidated += InvalidateHandler;
                return true;
            }
            return false;
        }

        /// <summary>
        /// Events from senders that are not IChartElement are ignored.
        /// </summary>
        private void InvalidateHandler(object sender, System.EventArgs e)
        {
            IChartElement element = sender as IChartElement;
            if (element != null)
            {
                OnElementInvalidated(element);
            }
        }

        protected virtual void OnInvalidated(System.EventArgs e)
        {
            invalidatedHandler?.Invoke(this, e);
        }

        /// <summary>
        /// Override to react per element. The default just raises the collection's own Invalidated.
        /// </summary>
        protected virtual void OnElementInvalidated(IChartElement element)
        {
            Invalidate();
        }

        public virtual T this[int index]
        {
            // Setting through List runs OnSet and OnSetComplete, so subscriptions are swapped.
            get { return (T)List[index]; }
            set { List[index] = value; }
        }

        public int IndexOf(T item) => List.IndexOf(item);

        public virtual int Add(T item) => List.Add(item);

        public void Update(int index, T point)
        {
            this[index] = point;
        }

        public void Remove(T item)
        {
            List.Remove(item);
        }

        public void Insert(int index, T item)
        {
            // An index above Count is silently ignored, and an index equal to Count appends.
            if (index <= List.Count)
                List.Insert(index, item);
        }

        public bool Contains(T item) => List.Contains(item);

        public void AddRange(T[] collection)
        {
            // Going through InnerList means OnInsert never runs, so each item is subscribed in the
            // loop below. The caller receives one Invalidated in total rather than one per item. A
            // null array makes InnerList.AddRange throw after OnAddRange has run.
            OnAddRange();
            InnerList.AddRange(collection);
            foreach (T item in collection) RegisterElement(item as IChartElement);
            OnAddRangeComplete();
        }

        public void AddRange(List<T> collection)
        {
            OnAddRange();
            InnerList.AddRange(collection);
            foreach (T item in collection) RegisterElement(item as IChartElement);
            OnAddRangeComplete();
        }

        public void SetFrom(List<T> collection)
        {
            // Clearing InnerList skips OnClear and OnClearComplete, so the later AddRange gives
            // the only redraw signal; the removed elements are unsubscribed here instead.
            foreach (object item in InnerList) UnregisterElement(item as IChartElement);
            if (InnerList.Count > 0)
                InnerList.Clear();

            AddRange(collection);
        }

        public void SetFrom(T[] collection)
        {
            foreach (object item in InnerList) UnregisterElement(item as IChartElement);
            if (InnerList.Count > 0)
                InnerList.Clear();

            AddRange(collection);
        }

        /// <summary>
        /// The collection invalidates first and then unsubscribes the removed item, so that item's
        /// later changes no longer reach it.
        /// </summary>
        protected override void OnRemoveComplete(int index, object value)
        {
            IChartElement element = value as IChartElement;

            base.OnRemoveComplete(index, value);
            Invalidate();

            if (element != null)
            {
                UnregisterElement(element);
            }
        }

        protected override void OnInsert(int index, object value)
        {
            IChartElement element;

            // The element that stood at the index moves up one place and stays subscribed.
            element = value as IChartElement;

            if (element != null)
            {
                RegisterElement(element);
            }

            // Subscription happens before the item is stored. If a validation in base.OnInsert
            // throws, the item stays subscribed.
            base.OnInsert(index, value);
        }

        protected override void OnInsertComplete(int index, object value)
        {
            base.OnInsertComplete(index, value);
            Invalidate();
        }

        protected override void OnSetComplete(int index, object oldValue, object newValue)
        {
            IChartElement newElement;
            // The outgoing item is unsubscribed only when it is a ChartElement, while the incoming
            // one is subscribed whenever it is an IChartElement.
            ChartElement element = oldValue as ChartElement;

            base.OnSetComplete(index, oldValue, newValue);
            Invalidate();

            if (element != null)
            {
                UnregisterElement(element);
            }

            newElement = newValue as IChartElement;
            if (newElement != null)
            {
                RegisterElement(newElement);
            }
        }

        /// <summary>
        /// Count taken in OnClear. With 3 items, prevCount is 3 and Count is 0 afterwards, so
        /// Invalidated fires. Clearing an empty list gives 0 and 0, so nothing fires.
        /// </summary>
        private int prevCount;

        protected override void OnClear()
        {
            IChartElement element;

            prevCount = Count;
            if (Count > 0)
            {
                foreach (object item in List)
                {
                    element = item as IChartElement;
                    if (element != null)
                    {
                        UnregisterElement(element);
                    }
                }
            }

            base.OnClear();
        }

        protected override void OnClearComplete()
        {
            if (prevCount != Count)
            {
                prevCount = Count;
                Invalidate();
            }
        }

        /// <summary>
        /// Empty hook run before a bulk add. OnAddRangeComplete supplies the single redraw signal
        /// afterwards.
        /// </summary>
        protected virtual void OnAddRange()
        {
        }

        protected virtual void OnAddRangeComplete()
        {
            Invalidate();
        }
    }
}
