using Xunit;

// The program keeps its connections and tables in static lists, so the tests run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]
