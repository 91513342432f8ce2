/*
 * Declares a chart element with an Invalidate method and an Invalidated event.
 */
using System;

namespace Guna.Charts.Interfaces
{
    public interface IChartElement
    {
        event EventHandler Invalidated;

        void Invalidate();
    }
}
