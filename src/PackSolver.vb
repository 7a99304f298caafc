' Packs piece lengths onto stock bars of one fixed capacity, where every cut consumes a fixed
' overhead (the kerf): a bar holds n pieces when their sum plus (n - 1) kerfs is no more than the
' capacity, which the code tests as each piece costing length plus kerf against capacity plus
' kerf. Solve first fills any leftover stock bars, passes the unplaced pieces to one packing
' strategy chosen by mode, and joins both sets of bars in CombineResults. Mode 3 goes to
' SolveAllOrders instead, which runs each pairing of leftover-fill method and strategy and keeps
' the best-scoring result. SolveWithSearch and SolveDirect first list single-bar cutting patterns
' through EnumerateCombinations and fall back to SolveGreedyBins when that list grows past its
' limit. Cancellation is polled through the cancel delegate and surfaces as
' OperationCanceledException.
Imports App.Text

Friend NotInheritable Class PackSolver
 ''' <summary>
 ''' Shared by every timed run within one SolveAllOrders call, not granted per run: if the first
 ''' timed run uses 1500 ms, the next gets 500 ms, and later ones are skipped.
 ''' </summary>
 Private Const TimeBudgetMs As Integer = 2000

 ''' <summary>
 ''' Private so the class cannot be instantiated; every member is Shared.
 ''' </summary>
 Private Sub New()

 End Sub

 ''' <summary>
 ''' Mode 1 selects SolveDirect, mode 2 SolveGreedyBins, mode 3 SolveAllOrders, and any other value
 ''' SolveWithSearch; descending only changes the order SolveWithSearch uses. The result always
 ''' lists leftover-stock bars ahead of new bars.
 ''' </summary>
 Friend Shared Function Solve(lengths As List(Of Integer),
  capacity As Integer,
  overhead As Integer,
  mode As Integer,
  descending As Boolean,
  stock As List(Of StockItem),
  progress As IProgress(Of Integer),
  cancel As Func(Of Boolean)) As Node

  ' An empty or missing list, or a capacity of zero or less, returns an empty Node without
  ' reporting progress.
  If lengths Is Nothing OrElse lengths.Count = 0 OrElse capacity <= 0 Then
   Return New Node()
  End If

  If mode = 3 Then
   Return SolveAllOrders(lengths, capacity, overhead, stock, progress, cancel)
  End If

  ' One reserved bar per unit of stock quantity; the greedy fill appends pieces to these bars in
  ' place and returns the pieces that did not fit.
  Dim reserved As List(Of Record) = BuildReservedBins(stock)
  Dim rest As List(Of Integer) = FillReservedBinsGreedy(lengths, reserved, overhead, cancel)

  ' Only the unplaced pieces reach the strategy, so the new bars never repeat a piece already cut
  ' from leftover stock.
  Dim packed As Node = RunStrategy(mode, rest, capacity, overhead, descending, progress, cancel)

  ' MergeReservedBins drops leftover bars that received nothing, so unused stock counts neither
  ' toward the bar list nor toward the yield denominator.
  Dim result As Node = CombineResults(lengths, MergeReservedBins(reserved, overhead), packed, capacity)

  If progress IsNot Nothing Then
   progress.Report(100)
  End If

  Return result
 End Function

 ''' <summary>
 ''' Runs every order mode against every search mode and scores each combined result with
 ''' CompareScores. Without leftover stock the two knapsack fills would have no bars to fill, so
 ''' only order mode 0 runs, giving 4 runs instead of 12. Search modes 0 to 3 map to SolveWithSearch
 ''' descending, SolveWithSearch ascending, SolveGreedyBins and a time-limited SolveDirect.
 ''' </summary>
 Friend Shared Function SolveAllOrders(lengths As List(Of Integer),
  capacity As Integer,
  overhead As Integer,
  stock As List(Of StockItem),
  progress As IProgress(Of Integer),
  cancel As Func(Of Boolean)) As Node

  ' BuildReservedBins is called here only to count the stock bars; each run below builds its own
  ' set.
  Dim orderModes As Integer() = If(BuildReservedBins(stock).Count > 0,
   New Integer() {0, 1, 2},
   New Integer() {0})
  Dim searchModes As Integer() = {0, 1, 2, 3}
  ' total counts every run, including skipped ones, so progress reaches 99 at most and jumps to
  ' 100 at the end.
  Dim total As Integer = orderModes.Length * searchModes.Length
  Dim done As Integer = 0

  Dim best As Node = Nothing
  Dim bestScore As Tuple(Of Integer, Long, Long) = Nothing
  ' Sums the step counts of all runs; it replaces the winner's own count at the end.
  Dim nodeCount As Long = 0

  Dim usedMs As Long = 0

  For Each orderMode As Integer In orderModes
   For Each searchMode As Integer In searchModes
    If cancel IsNot Nothing AndAlso cancel() Then
     Throw New OperationCanceledException()
    End If

    ' Reserved bins are rebuilt for every run because filling and merging change their pieces
    ' and leftovers in place.
    Dim reserved As List(Of Record) = BuildReservedBins(stock)
    Dim rest As List(Of Integer)

    Select Case orderMode
     Case 1
      ' Knapsack fill with the longest leftover bars first, so long bars claim pieces before short
      ' ones.
      rest = FillReservedBinsKnapsack(lengths, reserved.
               OrderByDescending(Function(bin) bin.GetLength()).
               ToList(), overhead, cancel)
     Case 2
      ' Same knapsack fill with the shortest leftover bars first.
      rest = FillReservedBinsKnapsack(lengths, reserved.
               OrderBy(Function(bin) bin.GetLength()).
               ToList(), overhead, cancel)
     Case Else
      rest = FillReservedBinsGreedy(lengths, reserved, overhead, cancel)
    End Select

    Dim packed As Node = Nothing
    Select Case searchMode
     Case 1
      packed = RunStrategy(0, rest, capacity, overhead, False, Nothing, cancel)

     Case 2
      packed = RunStrategy(2, rest, capacity, overhead, True, Nothing, cancel)

     Case 3
      ' What the earlier timed runs of this call have not used of the shared budget.
      Dim remainingMs As Long = TimeBudgetMs - usedMs

      If remainingMs > 0 Then
       Dim watch = Stopwatch.StartNew()
       ' Fires on either the caller's cancel or this run's deadline; SolveDirect polls it and
       ' throws OperationCanceledException when it returns True.
       Dim timedCancel As Func(Of Boolean) =
        Function() As Boolean
         Return (cancel IsNot Nothing AndAlso cancel()) OrElse watch.ElapsedMilliseconds > remainingMs
        End Function

       Try
        packed = RunStrategy(1, rest, capacity, overhead, True, Nothing, timedCancel)
       Catch ex As OperationCanceledException
        ' The caller's own cancel is rethrown; a cancel caused only by the deadline discards this
        ' run and the loop continues.
        If cancel IsNot Nothing AndAlso cancel() Then
         Throw
        End If
        packed = Nothing
       Catch ex As OutOfMemoryException
        ' An OutOfMemoryException discards only this run.
        packed = Nothing
       End Try

       ' Time is charged even for runs that were cut off, so once the budget is spent later timed
       ' runs are skipped with packed left Nothing.
       usedMs += watch.ElapsedMilliseconds
      End If

     Case Else
      packed = RunStrategy(0, rest, capacity, overhead, True, Nothing, cancel)
    End Select

    If packed Is Nothing Then
     ' A skipped run still counts toward done but produces no score.
     done += 1
    Else
     nodeCount += packed.GetStepCount()

     Dim combined As Node = CombineResults(lengths, MergeReservedBins(reserved, overhead), packed, capacity)
     ' Record counts are summed because a merged record stands for Count identical bars.
     Dim standardBarCount As Integer = combined.GetBars().Where(Function(bin) Not bin.IsRemnant()).Sum(Function(bin) bin.GetCount())
     ' Counts only piece lengths cut from leftover stock, times the record's Count; kerfs are not
     ' included.
     Dim remnantLengthUsed As Long = combined.GetBars().Where(Function(bin) bin.IsRemnant()).Sum(Function(bin) CLng(bin.GetPieces().Sum()) * bin.GetCount())
     ' Lower is better in every field. The order is fewest bars not taken from leftover stock,
     ' then most length cut from leftover stock (negated), then least total offcut.
     ' Leftover-stock bins are the ones marked as remnants.
     Dim score As Tuple(Of Integer, Long, Long) = Tuple.Create(standardBarCount, -remnantLengthUsed, combined.GetTotalLeftover())

     ' Strict less-than keeps the earlier run on a full tie, so the loop order (order mode outer,
     ' search mode inner) decides ties.
     If best Is Nothing OrElse CompareScores(score, bestScore) < 0 Then
      best = combined
      bestScore = score
     End If

     done += 1

     If progress IsNot Nothing Then
      progress.Report(Math.Min(99, 100 * done \ total))
     End If
    End If
   Next
  Next

  ' Reports the work of all runs rather than only the winner's.
  best.SetStepCount(nodeCount)
  If progress IsNot Nothing Then
   progress.Report(100)
  End If
  Return best
 End Function

 ''' <summary>
 ''' Compares field by field and stops at the first difference. (3, -4000, 200) against (3, -5000,
 ''' 100) returns a positive value at the second field, so the second score wins even though the
 ''' first has more offcut.
 ''' </summary>
 Private Shared Function CompareScores(first As Tuple(Of Integer, Long, Long),
  second As Tuple(Of Integer, Long, Long)) As Integer
  If first.Item1 <> second.Item1 Then
   Return first.Item1.CompareTo(second.Item1)
  End If

  If first.Item2 <> second.Item2 Then
   Return first.Item2.CompareTo(second.Item2)
  End If
  Return first.Item3.CompareTo(second.Item3)
 End Function

 ''' <summary>
 ''' Stock items that are Nothing, or have a length or quantity of zero or less, are skipped. An
 ''' item of length 2500 and quantity 3 becomes three separate remnant records with Count 1, so each
 ''' can take different pieces.
 ''' </summary>
 Private Shared Function BuildReservedBins(stock As List(Of StockItem)) As List(Of Record)
  Dim bins As New List(Of Record)()
  If stock Is Nothing Then Return bins

  For Each item As StockItem In stock
   If item IsNot Nothing AndAlso item.Length > 0 AndAlso item.Quantity > 0 Then
    For i As Integer = 1 To item.Quantity
     Dim bin As New Record()
     bin.SetCount(1)
     bin.SetLength(item.Length)
     bin.SetRemnant(True)
     bins.Add(bin)
    Next
   End If
  Next

  Return bins
 End Function

 ''' <summary>
 ''' Best-fit fill, longest piece first, of the leftover bars; a piece that fits none stays in the
 ''' returned list for new bars. rest starts as a full copy of lengths, so pieces of zero or less
 ''' stay in it untouched.
 ''' </summary>
 Private Shared Function FillReservedBinsGreedy(lengths As List(Of Integer),
  bins As List(Of Record),
  overhead As Integer,
  cancel As Func(Of Boolean)) As List(Of Integer)

  Dim rest As New List(Of Integer)(lengths)

  ' Longest first so long pieces, which fit in fewest bars, are placed before short ones take the
  ' room.
  For Each length As Integer In lengths.
  Where(Function(pieceLength) pieceLength > 0).
  OrderByDescending(Function(pieceLength) pieceLength).
  ToList()

   If cancel IsNot Nothing AndAlso cancel() Then
    Throw New OperationCanceledException()
   End If

   Dim bestIndex As Integer = -1
   Dim bestFree As Long = Long.MaxValue

   For i As Integer = 0 To bins.Count - 1
    Dim bin As Record = bins(i)

    ' Same unit rule as elsewhere: the current pieces plus the new one, each with one kerf, must
    ' fit within its length plus one kerf. Best fit applies: the bar left with the fewest free units
    ' wins, and the earlier bar wins ties.
    Dim needed As Long = bin.GetPieces().Sum(Function(pieceLength) CLng(pieceLength)) + CLng(bin.GetPieces().Count) * overhead + length + overhead
    ' Bar 2500 holding 1200, kerf 5, new piece 1000: needed is 1200 + 5 + 1000 + 5 = 2210 against
    ' 2505, leaving 295 free.
    If needed <= CLng(bin.GetLength()) + overhead Then
     Dim free As Long = CLng(bin.GetLength()) + overhead - needed

     If free < bestFree Then
      bestFree = free
      bestIndex = i
     End If
    End If
   Next

   If bestIndex >= 0 Then
    bins(bestIndex).GetPieces().Add(length)
    ' Remove drops the first equal value; since equal values are the same piece length, which copy
    ' goes does not matter.
    rest.Remove(length)
   End If
  Next

  Return rest
 End Function

 ''' <summary>
 ''' Fills each bar in the caller's order with the combination that uses the most units, taking
 ''' pieces from a shared count table so earlier bars limit what later bars can receive. Unlike the
 ''' greedy fill, the returned list holds only positive lengths, grouped by length rather than in
 ''' input order.
 ''' </summary>
 Private Shared Function FillReservedBinsKnapsack(lengths As List(Of Integer),
  bins As List(Of Record),
  overhead As Integer,
  cancel As Func(Of Boolean)) As List(Of Integer)

  ' Pieces available per distinct positive length; the per-bar passes consume these counts.
  Dim counts As New Dictionary(Of Integer, Integer)()

  For Each length As Integer In lengths.
  Where(Function(pieceLength) pieceLength > 0)

   If counts.ContainsKey(length) Then
    counts(length) += 1
   Else
    counts.Add(length, 1)
   End If
  Next

  For Each bin As Record In bins
   If cancel IsNot Nothing AndAlso cancel() Then
    Throw New OperationCanceledException()
   End If

   ' Bounded knapsack per leftover bar, in units of length plus kerf against the bar's length plus
   ' one kerf. Each length is split into chunks of 1, 2, 4, ... copies so a 0/1 pass can pick any
   ' count. For example, 6 available becomes chunks 1, 2 and 3.
   Dim room As Integer = bin.GetLength() + overhead

   Dim parts As New List(Of Integer)()
   Dim multiples As New List(Of Integer)()

   ' Only lengths no longer than this bar, longest first, and only while copies remain.
   For Each entry In From kv In counts
                     Where kv.Value > 0 AndAlso Not kv.Key > bin.GetLength()
                     Order By kv.Key Descending
    Dim unit As Integer = entry.Key + overhead
    ' Caps copies by how many could fit in this bar alone: bar 2000, kerf 5, length 600 gives room
    ' 2005 and unit 605, so at most 3 even if more remain.
    Dim available As Integer = Math.Min(entry.Value, room \ unit)
    Dim chunk As Integer = 1

    While available > 0
     ' The last chunk takes whatever is left, so 3 available becomes chunks 1 and 2.
     Dim take As Integer = Math.Min(chunk, available)
     parts.Add(entry.Key)
     multiples.Add(take)
     available -= take
     chunk *= 2
    End While
   Next

   If parts.Count = 0 Then
    Continue For
   End If

   ' reachable(m) is True when some set of chunks already processed totals exactly m units; index
   ' 0 is the empty set.
   Dim reachable As Boolean() = New Boolean(room) {}
   reachable(0) = True
   ' added(i)(m) marks the units that chunk i made reachable for the first time, which the
   ' backtrack uses to rebuild the chosen set.
   Dim added As Boolean()() = New Boolean(parts.Count - 1)() {}

   For i As Integer = 0 To parts.Count - 1
    Dim weight As Integer = (parts(i) + overhead) * multiples(i)
    Dim addedNow As Boolean() = New Boolean(room) {}

    ' Walking m downward means reachable(m - weight) still reflects only earlier chunks, so each
    ' chunk is used at most once.
    For m As Integer = room To weight Step -1
     If Not reachable(m) AndAlso reachable(m - weight) Then
      reachable(m) = True
      addedNow(m) = True
     End If
    Next

    added(i) = addedNow
   Next

   ' The fullest total the chunks can reach within the bar's room.
   Dim bestFill As Integer = room
   While bestFill > 0 AndAlso Not reachable(bestFill)
    bestFill -= 1
   End While

   ' Nothing fits this bar; it stays empty and MergeReservedBins later drops it.
   If bestFill = 0 Then Continue For

   Dim remaining As Integer = bestFill
   ' From the last chunk back: if chunk i first made remaining reachable, the rest of that total
   ' was reachable using only chunks before i, so taking chunk i and subtracting its weight keeps
   ' the trace valid.
   For i As Integer = parts.Count - 1 To 0 Step -1
    If remaining <= 0 OrElse Not added(i)(remaining) Then Continue For

    For j As Integer = 1 To multiples(i)
     bin.GetPieces().Add(parts(i))
    Next

    ' Consumed copies are removed from the shared table so later bars cannot reuse them.
    counts(parts(i)) -= multiples(i)
    remaining -= (parts(i) + overhead) * multiples(i)
   Next
  Next

  ' Whatever copies remain in the table after every bar become the pieces for new bars.
  Dim rest As New List(Of Integer)
  For Each entry In counts
   For j As Integer = 1 To entry.Value
    rest.Add(entry.Key)
   Next j
  Next entry
  Return rest
 End Function

 ''' <summary>
 ''' Drops unused leftover bars and sorts pieces longest first. It sets the leftover to length minus
 ''' the pieces minus one kerf per gap. Identical bars (same length, pieces and leftover) fold into
 ''' one record whose Count is their number. The input bins are changed in place.
 ''' </summary>
 Private Shared Function MergeReservedBins(bins As List(Of Record),
  overhead As Integer) As List(Of Record)

  ' The key joins length, pieces and leftover with separators from StringTable.
  Dim merged As New Dictionary(Of String, Record)(StringComparer.Ordinal)

  For Each bin As Record In From currentBin In bins
                            Where currentBin.GetPieces().Count > 0

   bin.SetPieces((From pieceLength In bin.GetPieces()
                   Order By pieceLength Descending).ToList())

   ' Bar 2500 with pieces 1200 and 1000, kerf 5: 2500 - 2200 - 5 = 295. With one piece no kerf is
   ' charged.
   bin.SetLeftover(bin.GetLength() - bin.GetPieces().Sum() - overhead * Math.Max(0, bin.GetPieces().Count - 1))

   Dim key As String = bin.GetLength().ToString() & StringTable.CachedString1130 & String.Join(StringTable.GetCachedString4282(), bin.GetPieces()) & StringTable.CachedString1130 & bin.GetLeftover().ToString()

   If merged.ContainsKey(key) Then
    Dim existing As Record = merged(key)
    existing.SetCount(existing.GetCount() + 1)
   Else
    ' The merged record gets its own piece list, so later changes to the input bins do not reach
    ' it.
    Dim copy As New Record()
    copy.SetCount(1)
    copy.SetLength(bin.GetLength())
    copy.SetRemnant(True)
    copy.SetLeftover(bin.GetLeftover())
    copy.SetPieces(New List(Of Integer)(bin.GetPieces()))
    merged.Add(key, copy)
   End If
  Next

  Return merged.Values.ToList()
 End Function

 ''' <summary>
 ''' An empty list returns an empty Node before any strategy runs, which happens when leftover stock
 ''' took every piece.
 ''' </summary>
 Private Shared Function RunStrategy(mode As Integer,
  lengths As List(Of Integer),
  capacity As Integer,
  overhead As Integer,
  descending As Boolean,
  progress As IProgress(Of Integer),
  cancel As Func(Of Boolean)) As Node

  If lengths.Count = 0 Then Return New Node()

  Select Case mode
   Case 1
    Return SolveDirect(lengths, capacity, overhead, progress, cancel)
   Case 2
    Return SolveGreedyBins(lengths, capacity, overhead, progress, cancel)

   Case Else
    Return SolveWithSearch(lengths, capacity, overhead, descending, progress, cancel)
  End Select
 End Function

 ''' <summary>
 ''' Joins leftover-stock bars and new bars. A bar without a length is a standard bar of capacity
 ''' length. TotalLeftover is the total offcut and LeftoverBarCount the number of bars with offcut.
 ''' Yield is the percentage of stock length used: 10,800 in two 6000 bars gives 90.
 ''' </summary>
 Private Shared Function CombineResults(lengths As List(Of Integer),
  reserved As List(Of Record),
  packed As Node,
  capacity As Integer) As Node

  ' Leftover-stock bars come first in the bar list, then the new bars.
  Dim result As New Node()

  result.GetBars().AddRange(reserved)
  result.GetBars().AddRange(packed.GetBars())

  Dim totalLength As Long = 0
  For Each bin As Record In result.GetBars()
   ' Strategy bars leave length unset, so a length of zero or less is read as the standard
   ' capacity.
   Dim size As Integer = If(bin.GetLength() > 0, bin.GetLength(), capacity)

   totalLength += CLng(size) * bin.GetCount()

   ' A negative leftover adds nothing to the total offcut and does not count as a bar with offcut.
   result.SetTotalLeftover(result.GetTotalLeftover() + CLng(Math.Max(0, bin.GetLeftover())) * bin.GetCount())
   If bin.GetLeftover() > 0 Then
    result.SetLeftoverBarCount(result.GetLeftoverBarCount() + bin.GetCount())
   End If
  Next bin

  ' The used length comes from the full input list, pieces placed on leftover stock included, not
  ' from the bars.
  Dim used As Long = lengths.Where(Function(pieceLength) pieceLength > 0).Sum(Function(pieceLength) CLng(pieceLength))
  result.SetYield(If(totalLength = 0, 0.0, 100.0 * used / totalLength))
  ' Step count is taken from the strategy alone; leftover filling adds none.
  result.SetStepCount(packed.GetStepCount())

  Return result
 End Function

 ''' <summary>
 ''' Lists every single-bar pattern, then repeatedly takes the best-scoring pattern that still fits
 ''' the remaining counts, then tries to empty bars by moving their pieces elsewhere, and finally
 ''' merges identical bars. Only pieces shorter than capacity are packed. When the pattern list
 ''' exceeds its limit, the whole input goes to SolveGreedyBins instead.
 ''' </summary>
 Friend Shared Function SolveWithSearch(lengths As List(Of Integer),
  capacity As Integer,
  overhead As Integer,
  descending As Boolean,
  progress As IProgress(Of Integer),
  cancel As Func(Of Boolean)) As Node

  Dim result As New Node()
  If lengths Is Nothing OrElse lengths.Count = 0 OrElse capacity <= 0 Then Return result

  Dim pieces As List(Of Integer) = lengths.Where(Function(size) size > 0 AndAlso size < capacity).ToList()
  If pieces.Count = 0 Then Return result

  Dim countsByLength As New Dictionary(Of Integer, Integer)()

  For Each length As Integer In pieces
   If countsByLength.ContainsKey(length) Then
    countsByLength(length) += 1
   Else
    countsByLength.Add(length, 1)
   End If
  Next

  ' The sizes order sets the index used by every counts array and the order in which patterns are
  ' listed, and so which pattern wins a score tie below.
  Dim sizes As List(Of Integer) = countsByLength.Keys.ToList()
  If descending Then
   sizes = sizes.OrderByDescending(Function(size) size).ToList()
  Else
   sizes = sizes.OrderBy(Function(size) size).ToList()
  End If

  Dim available As Integer() = sizes.Select(Function(size) countsByLength(size)).ToArray()
  Dim units As Integer() = sizes.Select(Function(size) size + overhead).ToArray()

  Dim room As Integer = capacity + overhead

  ' maxUsed equal to room keeps every listed pattern within one bar, so each Leftover is zero or
  ' more.
  Dim maxUsed As Integer = room
  Dim candidates As New List(Of Candidate)()
  Dim counts As Integer() = New Integer(sizes.Count - 1) {}
  Dim nodeCount As Long = 0

  Try
   EnumerateCombinations(0, 0, sizes, available, units, room, maxUsed,
    counts, candidates, cancel, nodeCount, GetCombinationLimit(sizes.Count))
  Catch ex As SearchLimitException
   candidates = Nothing
   ' The fallback receives the original lengths, not the filtered pieces.
   Return SolveGreedyBins(lengths, capacity, overhead, progress, cancel)
  End Try

  If candidates.Count = 0 Then Return result

  Dim remaining As Integer() = CType(available.Clone(), Integer())
  Dim bins As New List(Of Record)()
  Dim steps As Long = nodeCount
  Dim totalPieces As Integer = pieces.Count
  Dim placed As Integer = 0
  Dim rounds As Integer = 0
  ' Index of the longest size, used for the descending bonus below.
  Dim largestIndex As Integer = sizes.IndexOf(sizes.Max())

  While remaining.Any(Function(count) count > 0)
   If cancel IsNot Nothing AndAlso cancel() Then
    Throw New OperationCanceledException()
   End If

   rounds += 1
   ' Each round places at least one piece, so totalPieces rounds are enough; the cap stops the
   ' loop regardless.
   If rounds > totalPieces + 10 Then Exit While

   Dim chosen As Candidate = Nothing
   Dim bestScore As Double = Double.NegativeInfinity

   For Each candidate As Candidate In candidates
    If cancel IsNot Nothing AndAlso cancel() Then
     Throw New OperationCanceledException()
    End If

    steps += 1

    ' Higher score wins: used units, minus 10 times coverage, plus 5 per distinct size, plus 0.5
    ' in descending mode when the longest size is included. Capacity 6000, kerf 5, three pieces of
    ' 1995 with 5 remaining: 6000 - 10 * 3/6 + 5 = 6000.
    If Fits(candidate.Counts, remaining) Then
     Dim coverage As Double = 0.0
     Dim kinds As Integer = 0

     For i As Integer = 0 To remaining.Length - 1
      If candidate.Counts(i) > 0 Then
       kinds += 1
       ' Coverage grows with the share of each size's remaining copies the pattern would take; the
       ' +1 keeps the divisor above zero.
       coverage += candidate.Counts(i) / (remaining(i) + 1)
      End If
     Next

     Dim leftover As Integer = candidate.Leftover
     Dim score As Double = candidate.UsedUnits
     score -= 10.0 * coverage
     score += 5.0 * kinds
     If leftover < 0 Then
      score -= 2.0 * Math.Abs(leftover)
     End If
     If descending AndAlso candidate.Counts(largestIndex) > 0 Then
      score += 0.5
     End If

     ' Strict greater-than keeps the earlier pattern in list order on a tie.
     If chosen Is Nothing OrElse score > bestScore Then
      chosen = candidate
      bestScore = score
     End If
    End If
   Next

   ' No pattern fits the remaining counts, so the longest remaining piece gets a bar of its own.
   If chosen Is Nothing Then
    Dim pick As Integer = -1
    For i As Integer = 0 To remaining.Length - 1
     If remaining(i) > 0 Then
      If pick < 0 OrElse sizes(i) > sizes(pick) Then
       pick = i
      End If
     End If
    Next

    If pick < 0 Then Exit While

    Dim lone As New Record()
    lone.SetCount(1)
    lone.GetPieces().Add(sizes(pick))
    lone.SetLeftover(capacity - sizes(pick))
    bins.Add(lone)
    remaining(pick) -= 1
    placed += 1
   Else
    Dim bin As New Record()
    bin.SetCount(1)
    ' Pieces come out in sizes order; they are resorted longest first after the emptying passes.
    bin.SetPieces(chosen.ExpandByCounts(sizes))
    bin.SetLeftover(chosen.Leftover)
    bins.Add(bin)
    For i As Integer = 0 To remaining.Length - 1
     remaining(i) -= chosen.Counts(i)
     placed += chosen.Counts(i)
    Next
   End If

   If progress IsNot Nothing Then
    Dim percent As Integer = CInt(Fix(100.0 * placed / totalPieces))
    progress.Report(Math.Min(99, Math.Max(0, percent)))
   End If
  End While

  ' usedLengths(i) is the sum of bar i's pieces plus one kerf per gap, and it must stay in step
  ' with bins through every move and undo below.
  Dim usedLengths As New List(Of Long)(bins.Count)
  For Each bin As Record In bins
   usedLengths.Add(UsedLength(bin.GetPieces(), overhead))
  Next

  ' Each pass tries, from the last bar back, to move all of one bar's pieces into the other bars
  ' by best fit; a bar is deleted only when every piece moved. A success restarts the pass, so
  ' each pass removes at most one bar, and at most 12 passes run.
  Dim improved As Boolean = True
  Dim passes As Integer = 0
  While improved AndAlso passes < 12
   improved = False
   passes += 1

   For b As Integer = bins.Count - 1 To 0 Step -1
    If cancel IsNot Nothing AndAlso cancel() Then
     Throw New OperationCanceledException()
    End If

    If bins.Count <= 1 Then Exit For

    Dim moving As List(Of Integer) = bins(b).GetPieces().OrderByDescending(Function(size) size).ToList()
    Dim targets As New List(Of Integer)()
    Dim failed As Boolean = False

    For Each piece As Integer In moving
     Dim target As Integer = -1
     Dim bestFree As Long = Long.MaxValue

     For t As Integer = 0 To bins.Count - 1
      If t <> b Then
       ' An empty target takes the piece alone; otherwise one kerf joins it to the pieces already
       ' there. The test is against capacity because usedLengths carries no trailing kerf.
       Dim newUsed As Long = If(bins(t).GetPieces().Count = 0, piece, usedLengths(t) + overhead + piece)
       Dim free As Long = capacity - newUsed
       If free >= 0 AndAlso free < bestFree Then
        bestFree = free
        target = t
       End If
      End If
     Next

     If target < 0 Then
      failed = True
      Exit For
     End If

     usedLengths(target) = If(bins(target).GetPieces().Count = 0, piece, usedLengths(target) + overhead + piece)
     bins(target).GetPieces().Add(piece)
     targets.Add(target)
    Next

    If failed Then
     ' Each move appended a piece to the end of its target, so removing the last piece of each
     ' target in reverse order undoes the moves exactly, even when one target took several pieces.
     For k As Integer = targets.Count - 1 To 0 Step -1
      Dim t As Integer = targets(k)
      Dim last As Integer = bins(t).GetPieces()(bins(t).GetPieces().Count - 1)
      bins(t).GetPieces().RemoveAt(bins(t).GetPieces().Count - 1)
      usedLengths(t) = If(bins(t).GetPieces().Count = 0, 0, usedLengths(t) - overhead - last)
     Next
    Else
     ' Indexes shift after the removal, so the loop exits and the next pass starts again from the
     ' last bar.
     bins.RemoveAt(b)
     usedLengths.RemoveAt(b)
     improved = True
     Exit For
    End If
   Next
  End While

  For Each bin As Record In bins
   bin.SetPieces((From size In bin.GetPieces() Order By size Descending).ToList())

   ' Leftovers are recomputed because the moves changed the bars' contents.
   bin.SetLeftover(FreeSpace(bin.GetPieces(), capacity, overhead))
  Next

  Dim merged As New Dictionary(Of String, Record)(StringComparer.Ordinal)

  For Each bin As Record In bins

   ' The leftover follows from the pieces, so the key groups identical cutting lines; Count says
   ' how many.
   Dim key As String = String.Join(StringTable.GetCachedString4282(), bin.GetPieces()) & StringTable.CachedString1130 & bin.GetLeftover().ToString()
   If merged.ContainsKey(key) Then
    Dim existing As Record = merged(key)
    existing.SetCount(existing.GetCount() + 1)
   Else
    Dim copy As New Record()
    copy.SetCount(1)
    copy.SetLeftover(bin.GetLeftover())
    copy.SetPieces(New List(Of Integer)(bin.GetPieces()))
    merged.Add(key, copy)
   End If
  Next

  Dim ordered As IEnumerable(Of Record) = merged.Values.AsEnumerable()

  ' Bars are sorted by leftover only when RegistrySettings.SortByWaste is set.
  If RegistrySettings.SortByWaste Then
   ordered = ordered.OrderBy(Function(bin) bin.GetLeftover())
  End If

  result.SetBars(ordered.ToList())

  result.SetTotalLeftover(result.GetBars().Sum(Function(bin) CLng(Math.Max(0, bin.GetLeftover())) * bin.GetCount()))
  result.SetLeftoverBarCount(result.GetBars().Sum(Function(bin) If(bin.GetLeftover() > 0, bin.GetCount(), 0)))
  Dim usedTotal As Long = pieces.Sum(Function(size) CLng(size))
  ' Counts bars before merging, so each physical bar adds one capacity: 3 bars holding 15,000 give
  ' 15000 / 18000, about 83.3.
  Dim stockTotal As Long = CLng(bins.Count) * capacity
  result.SetYield(If(stockTotal = 0, 0.0, 100.0 * usedTotal / stockTotal))
  result.SetStepCount(steps)

  If progress IsNot Nothing Then
   progress.Report(100)
  End If

  Return result
 End Function

 ''' <summary>
 ''' Best-fit packing run over three piece orders: longest first, shortest first, and alternating
 ''' longest and shortest. The order with the fewest bars wins, then the one with less offcut, then
 ''' the earlier order. A negative overhead returns an empty Node.
 ''' </summary>
 Friend Shared Function SolveGreedyBins(lengths As List(Of Integer),
  capacity As Integer,
  overhead As Integer,
  progress As IProgress(Of Integer),
  cancel As Func(Of Boolean)) As Node

  Dim result As New Node()
  If lengths Is Nothing OrElse lengths.Count = 0 OrElse capacity <= 0 OrElse overhead < 0 Then Return result

  Dim pieces As List(Of Integer) = lengths.Where(Function(size) size > 0 AndAlso size < capacity).ToList()
  If pieces.Count = 0 Then Return result

  Dim orders As New List(Of List(Of Integer))()
  orders.Add(pieces.OrderByDescending(Function(size) size).ToList())
  orders.Add(pieces.OrderBy(Function(size) size).ToList())

  ' Alternates ends of the descending list: 5, 4, 3, 2, 1 becomes 5, 1, 4, 2, 3.
  Dim zigZagOrder As New List(Of Integer)()
  Dim byLengthDescending As List(Of Integer) = pieces.OrderByDescending(Function(size) size).ToList()

  Dim low As Integer = 0
  Dim high As Integer = byLengthDescending.Count - 1
  While low <= high

   zigZagOrder.Add(byLengthDescending(low))
   low += 1
   If low <= high Then

    zigZagOrder.Add(byLengthDescending(high))
    high -= 1
   End If
  End While
  orders.Add(zigZagOrder)

  Dim best As List(Of Record) = Nothing
  Dim bestWaste As Long = Long.MaxValue
  Dim steps As Long = 0
  Dim room As Long = CLng(capacity) + overhead

  For orderIndex As Integer = 0 To orders.Count - 1
   If cancel IsNot Nothing AndAlso cancel() Then
    Throw New OperationCanceledException()
   End If

   Dim bins As List(Of Record) = New List(Of Record)()
   Dim usedLengths As List(Of Long) = New List(Of Long)()
   Dim done As Integer = 0

   For Each length As Integer In orders(orderIndex)
    If cancel IsNot Nothing AndAlso cancel() Then
     Throw New OperationCanceledException()
    End If

    Dim target As Integer = -1
    Dim bestFree As Long = Long.MaxValue
    For k As Integer = 0 To bins.Count - 1
     If cancel IsNot Nothing AndAlso cancel() Then
      Throw New OperationCanceledException()
     End If
     steps += 1
     ' usedLengths carries one kerf per piece, so it is checked against capacity plus kerf.
     Dim needed As Long = usedLengths(k) + length + overhead
     If needed <= room Then
      Dim free As Long = room - needed
      If free < bestFree Then
       bestFree = free
       target = k
      End If
     End If
    Next

    If target < 0 Then
     Dim newBin As New Record()
     newBin.SetCount(1)
     newBin.GetPieces().Add(length)
     ' A provisional leftover; every bar's leftover is recomputed from its pieces after the best
     ' order is chosen.
     newBin.SetLeftover(capacity - length)

     bins.Add(newBin)
     usedLengths.Add(CLng(length) + overhead)
    Else
     bins(target).GetPieces().Add(length)
     usedLengths(target) += CLng(length) + overhead
     ' Adding one kerf back removes the trailing kerf: pieces 2000 and 1500, kerf 5, give used
     ' 3510 and leftover 6000 - 3510 + 5 = 2495.
     bins(target).SetLeftover(CInt(capacity - usedLengths(target) + overhead))
    End If

    done += 1
    ' Only the first order reports progress, scaled to at most 85.
    If progress IsNot Nothing AndAlso orderIndex = 0 Then
     progress.Report(Math.Min(85, CInt(Fix(85.0 * done / pieces.Count))))
    End If
   Next

   Dim waste As Long = bins.Sum(Function(bin) CLng(Math.Max(0, FreeSpace(bin.GetPieces(), capacity, overhead))))

   ' AndAlso binds tighter than OrElse, so waste only decides between orders with the same bar
   ' count.
   If best Is Nothing OrElse bins.Count < best.Count OrElse bins.Count = best.Count AndAlso waste < bestWaste Then
    best = bins
    bestWaste = waste
   End If
  Next

  If best Is Nothing Then Return result

  For Each bin As Record In best
   bin.SetPieces((From size In bin.GetPieces() Order By size Descending).ToList())

   bin.SetLeftover(FreeSpace(bin.GetPieces(), capacity, overhead))
  Next

  Dim merged As New Dictionary(Of String, Record)(StringComparer.Ordinal)

  For Each bin As Record In best

   Dim key As String = String.Join(StringTable.GetCachedString4282(), bin.GetPieces()) & StringTable.CachedString1130 & bin.GetLeftover().ToString()
   If merged.ContainsKey(key) Then
    Dim existing As Record = merged(key)
    existing.SetCount(existing.GetCount() + 1)
   Else
    Dim copy As New Record()
    copy.SetCount(1)
    copy.SetLeftover(bin.GetLeftover())
    copy.SetPieces(New List(Of Integer)(bin.GetPieces()))
    merged.Add(key, copy)
   End If
  Next

  ' Least offcut first, then the fuller bar first on equal offcut.
  result.SetBars(merged.Values.
   OrderBy(Function(bin) bin.GetLeftover()).
   ThenByDescending(Function(bin) bin.GetPieces().Sum()).ToList())

  result.SetTotalLeftover(result.GetBars().Sum(Function(bin) CLng(Math.Max(0, bin.GetLeftover())) * bin.GetCount()))
  result.SetLeftoverBarCount(result.GetBars().Sum(Function(bin) If(bin.GetLeftover() > 0, bin.GetCount(), 0)))
  Dim usedTotal As Long = pieces.Sum(Function(size) CLng(size))
  Dim stockTotal As Long = CLng(best.Count) * capacity
  result.SetYield(If(stockTotal = 0, 0.0, 100.0 * usedTotal / stockTotal))
  result.SetStepCount(steps)

  If progress IsNot Nothing Then
   progress.Report(100)
  End If

  Return result
 End Function

 ''' <summary>
 ''' Lists single-bar patterns with sizes ascending, then asks Searcher for an exact cover using the
 ''' lower-bound bar count and then one more bar. If neither succeeds, CoverGreedy builds a cover,
 ''' and a result is returned only when the chosen patterns use every piece exactly.
 ''' </summary>
 Friend Shared Function SolveDirect(lengths As List(Of Integer),
  capacity As Integer,
  overhead As Integer,
  progress As IProgress(Of Integer),
  cancel As Func(Of Boolean)) As Node

  Dim result As New Node()
  If lengths Is Nothing OrElse lengths.Count = 0 OrElse capacity <= 0 Then Return result

  Dim pieces As List(Of Integer) = lengths.Where(Function(size) size > 0 AndAlso size < capacity).ToList()
  If pieces.Count = 0 Then Return result

  Dim countsByLength As New Dictionary(Of Integer, Integer)()

  For Each size As Integer In pieces

   If countsByLength.ContainsKey(size) Then
    countsByLength(size) += 1
   Else
    countsByLength.Add(size, 1)
   End If
  Next

  Dim sizes As List(Of Integer) = (From size In countsByLength.Keys Order By size Ascending).ToList()
  Dim available As Integer() = (From size In sizes Select countsByLength(size)).ToArray()
  Dim units As Integer() = (From size In sizes Select size + overhead).ToArray()

  Dim room As Integer = capacity + overhead
  Dim maxUsed As Integer = room
  Dim candidates As New List(Of Candidate)()
  Dim counts As Integer() = New Integer(sizes.Count - 1) {}
  Dim nodeCount As Long = 0

  Try
   EnumerateCombinations(0, 0, sizes,
           available, units,
           room, maxUsed, counts,
           candidates, cancel, nodeCount, GetCombinationLimit(sizes.Count))
  Catch ex As SearchLimitException
   candidates = Nothing
   Return SolveGreedyBins(lengths, capacity, overhead, progress, cancel)
  End Try

  If cancel IsNot Nothing AndAlso cancel() Then
   Throw New OperationCanceledException()
  End If

  If candidates.Count = 0 Then Return result

  ' For each size, the indexes of patterns holding at least one piece of it; Searcher branches
  ' only through these lists.
  Dim bySize As New List(Of List(Of Integer))()
  For i As Integer = 0 To sizes.Count - 1
   bySize.Add(New List(Of Integer)())
  Next i

  For candidateIndex As Integer = 0 To candidates.Count - 1
   If cancel IsNot Nothing AndAlso cancel() Then
    Throw New OperationCanceledException()
   End If

   Dim candidate As Candidate = candidates(candidateIndex)

   For sizeIndex As Integer = 0 To sizes.Count - 1
    If cancel IsNot Nothing AndAlso cancel() Then
     Throw New OperationCanceledException()
    End If

    If candidate.Counts(sizeIndex) > 0 Then
     bySize(sizeIndex).Add(candidateIndex)
    End If
   Next
  Next candidateIndex

  For sizeIndex As Integer = 0 To sizes.Count - 1

   ' Within each list, least leftover first and the fuller pattern first on ties, so Searcher
   ' tries tight patterns early.
   bySize(sizeIndex) =
   (From index In bySize(sizeIndex)
      Order By candidates(index).Leftover).
   ThenByDescending(Function(index) candidates(index).UsedUnits).
   ToList()
  Next

  Dim totalLength As Long = pieces.Sum(Function(size) CLng(size))

  ' Lower bound on bars in units: four pieces totalling 10,000 with kerf 5 and room 6005 give
  ' (10000 + 20) / 6005 = 1.67, rounded up to 2.
  Dim estimate As Integer = CInt(Math.Ceiling((totalLength + CLng(pieces.Count) * overhead) / room))

  ' Each Searcher gets the full limit, since its stopwatch starts when it is constructed.
  Dim timeLimitSeconds As Double = 8.0

  Dim chosen As List(Of Integer) = Nothing
  Dim steps As Long = nodeCount
  Dim binCount As Integer = estimate
  ' Tries the estimate and then the estimate plus one; Searcher succeeds only when it uses exactly
  ' the given number of bars.
  While binCount <= estimate + 1 AndAlso chosen Is Nothing
   If cancel IsNot Nothing AndAlso cancel() Then
    Throw New OperationCanceledException()
   End If

   Dim searcher As Searcher = New Searcher(
    candidates, bySize.ToArray(), sizes.Count, maxUsed,
    room, units, timeLimitSeconds,
    progress, cancel, steps)
   chosen = searcher.TrySolve(available, binCount)
   ' The node count carries into the next Searcher and into the final step count.
   steps = searcher.NodeCount

   If chosen IsNot Nothing Then Exit While

   binCount += 1
  End While
  If chosen Is Nothing Then
   ' CoverGreedy may use any number of bars and returns Nothing only when no pattern fits what
   ' remains.
   chosen = CoverGreedy(candidates, available, steps, cancel)
   If chosen Is Nothing Then Return result
  End If

  Dim bins As New List(Of Record)()
  Dim remaining As Integer() = CType(available.Clone(), Integer())
  For Each index As Integer In chosen
   If cancel IsNot Nothing AndAlso cancel() Then
    Throw New OperationCanceledException()
   End If

   Dim candidate As Candidate = candidates(index)
   Dim bin As New Record()
   bin.SetCount(1)
   bin.SetPieces(candidate.ExpandByCounts(sizes))
   bin.SetLeftover(candidate.Leftover)
   bins.Add(bin)
   For i As Integer = 0 To remaining.Length - 1
    remaining(i) -= candidate.Counts(i)
   Next
  Next index

  ' The chosen patterns must use every available piece exactly; any difference yields an empty
  ' Node.
  If remaining.Any(Function(count) count <> 0) Then
   Return result
  End If

  For Each bin As Record In bins
   bin.SetPieces((From size In bin.GetPieces()
                  Order By size Descending).ToList())

   bin.SetLeftover(FreeSpace(bin.GetPieces(), capacity, overhead))
  Next

  Dim merged As New Dictionary(Of String, Record)(StringComparer.Ordinal)

  For Each bin As Record In bins

   Dim key As String = String.Join(StringTable.GetCachedString4282(), bin.GetPieces()) & StringTable.CachedString1130 & bin.GetLeftover().ToString()
   If merged.ContainsKey(key) Then
    Dim existing As Record = merged(key)
    existing.SetCount(existing.GetCount() + 1)
   Else
    Dim copy As New Record()
    copy.SetCount(1)
    copy.SetLeftover(bin.GetLeftover())
    copy.SetPieces(New List(Of Integer)(bin.GetPieces()))
    merged.Add(key, copy)
   End If
  Next

  result.SetBars(merged.Values.
  OrderBy(Function(bin) bin.GetLeftover()).
  ThenByDescending(Function(bin) bin.GetPieces().Sum()).ToList())

  result.SetTotalLeftover(result.GetBars().Sum(Function(bin) CLng(Math.Max(0, bin.GetLeftover())) * bin.GetCount()))
  result.SetLeftoverBarCount(result.GetBars().Sum(Function(bin) If(bin.GetLeftover() > 0, bin.GetCount(), 0)))
  Dim stockTotal As Long = CLng(bins.Count) * capacity
  ' totalLength is the sum of the packed pieces, so the yield excludes pieces not shorter than
  ' capacity.
  result.SetYield(If(stockTotal = 0, 0.0, 100.0 * totalLength / stockTotal))
  result.SetStepCount(steps)

  If progress IsNot Nothing Then
   progress.Report(100)
  End If

  Return result
 End Function

 ''' <summary>
 ''' Repeatedly takes the fitting pattern with the least leftover, the earliest on ties, and
 ''' subtracts its counts. Each pattern holds at least one piece, so every round shrinks the
 ''' remaining total. steps is incremented once per pattern examined.
 ''' </summary>
 Private Shared Function CoverGreedy(candidates As List(Of Candidate),
  available As Integer(),
  ByRef steps As Long,
  cancel As Func(Of Boolean)) As List(Of Integer)

  Dim remaining As Integer() = CType(available.Clone(), Integer())
  Dim chosen As New List(Of Integer)

  While remaining.Any(Function(count) count > 0)
   If cancel IsNot Nothing AndAlso cancel() Then
    Throw New OperationCanceledException()
   End If

   Dim pick As Integer = -1
   Dim lowest As Integer = Integer.MaxValue
   For c As Integer = 0 To candidates.Count - 1
    steps += 1
    Dim candidate As Candidate = candidates(c)
    If Not Fits(candidate.Counts, remaining) OrElse
    candidate.Leftover >= lowest Then
     ' Candidate is incompatible or more expensive.
     Continue For
    End If

    lowest = candidate.Leftover
    pick = c
   Next
   If pick < 0 Then
    Return Nothing
   End If
   chosen.Add(pick)
   For i As Integer = 0 To remaining.Length - 1
    remaining(i) -= candidates(pick).Counts(i)
   Next
  End While

  Return chosen
 End Function

 Private Shared Function GetCombinationLimit(count As Integer) As Integer
  ' Shrinks the pattern limit as the number of distinct sizes grows, within 20,000 and 2,000,000:
  ' 10 sizes give 200,000,000 \ 120 = 1,666,666, 50 sizes give 714,285, and no sizes give
  ' 2,500,000, capped to 2,000,000.
  Dim divisor As Long = CLng(count) * 4L + 80L
  Return CInt(Math.Min(2000000L, Math.Max(20000L, 200000000L \ divisor)))
 End Function

 ''' <summary>
 ''' Depth-first over sizes: at each index it tries every count from zero up to what is available
 ''' and still fits, and at the end records the pattern unless it is empty. counts is a single
 ''' shared buffer, cloned when recorded. steps counts recorded patterns, and passing limit throws
 ''' SearchLimitException.
 ''' </summary>
 Private Shared Sub EnumerateCombinations(index As Integer,
  used As Integer,
  sizes As List(Of Integer),
  available As Integer(), units As Integer(),
  room As Integer, maxUsed As Integer,
  counts As Integer(),
  candidates As List(Of Candidate), cancel As Func(Of Boolean),
  ByRef steps As Long, Optional limit As Integer = 2000000)

  If cancel IsNot Nothing AndAlso cancel() Then
   Throw New OperationCanceledException()
  End If

  If index >= sizes.Count Then
   If used > 0 AndAlso used <= maxUsed Then

    Dim free As Integer = room - used
    Dim candidate As New Candidate()
    candidate.Counts = CType(counts.Clone(), Integer())
    candidate.UsedUnits = used
    ' Leftover is what the bar really has left: room - used = capacity - sum - (pieces - 1) *
    ' overhead. With capacity 6000, overhead 5 and pieces 2000 and 1500, 6005 - 3510 = 2495, which
    ' is 6000 - 3500 - 5.
    candidate.Leftover = free
    candidates.Add(candidate)
    steps += 1
    ' Thrown as soon as the list passes the limit, abandoning the whole enumeration; the callers
    ' catch it and switch to greedy packing.
    If candidates.Count > limit Then
     Throw New SearchLimitException()
    End If
   End If

   Return
  End If

  ' The bound keeps used within maxUsed: maxUsed 6005, used 4010 and unit 1005 allow at most 1
  ' more.
  For i As Integer = 0 To Math.Min(available(index), (maxUsed - used) \ units(index))
   If cancel IsNot Nothing AndAlso cancel() Then
    Throw New OperationCanceledException()
   End If
   counts(index) = i
   EnumerateCombinations(index + 1, used + i * units(index), sizes, available, units, room, maxUsed, counts, candidates, cancel, steps, limit)
   If cancel IsNot Nothing AndAlso cancel() Then
    Throw New OperationCanceledException()
   End If
  Next i

  ' Leaves this slot at zero on return, so the shared buffer holds no stale count past the
  ' caller's index.
  counts(index) = 0
 End Sub

 Private Shared Function Fits(part As Integer(),
  container As Integer()) As Boolean
  ' Returns whether part fits within container.
  For i As Integer = 0 To container.Length - 1
   ' Compares over container's length, so part must have at least that many entries.
   If part(i) > container(i) Then
    Return False
   End If
  Next i
  Return True
 End Function

 Private Shared Function UsedLength(pieces As List(Of Integer),
  overhead As Integer) As Long

  If pieces Is Nothing OrElse pieces.Count = 0 Then Return 0

  ' Sum plus one kerf per gap: 2000 and 1500 with kerf 5 give 3505. Empty or missing lists give 0.
  Return pieces.Sum(Function(size) CLng(size)) + CLng(overhead) * (pieces.Count - 1)
 End Function

 Private Shared Function FreeSpace(pieces As List(Of Integer),
  capacity As Integer,
  overhead As Integer) As Integer

  If pieces Is Nothing OrElse pieces.Count = 0 Then
   Return capacity
  End If
  ' Capacity minus pieces minus gap kerfs: 6000 - 3500 - 5 = 2495. An empty bar returns the whole
  ' capacity.
  Return capacity - pieces.Sum() - overhead * Math.Max(0, pieces.Count - 1)
 End Function

 ''' <summary>
 ''' One cutting pattern. Counts(i) is the number of pieces of sizes(i), UsedUnits is the units
 ''' used and Leftover what is left of the bar.
 ''' </summary>
 Private NotInheritable Class Candidate
  Private _counts As Integer()
  Private _usedUnits As Integer
  Private _leftover As Integer

  Public Property Counts As Integer()
   Get
    Return _counts
   End Get
   Set(value As Integer())
    _counts = value
   End Set
  End Property

  ''' <summary>
  ''' Lists each size Counts(i) times in sizes order: counts {2, 0, 1} over sizes {500, 800, 1200}
  ''' give 500, 500, 1200.
  ''' </summary>
  Public Function ExpandByCounts(sizes As List(Of Integer)) As List(Of Integer)
   Dim result As New List(Of Integer)()

   For i As Integer = 0 To sizes.Count - 1
    For j As Integer = 1 To Me.Counts(i)
     result.Add(sizes(i))
    Next j
   Next i
   Return result
  End Function

  Public Property UsedUnits As Integer
   Get
    Return _usedUnits
   End Get
   Set(value As Integer)
    _usedUnits = value
   End Set
  End Property

  Public Property Leftover As Integer
   Get
    Return _leftover
   End Get
   Set(value As Integer)
    _leftover = value
   End Set
  End Property
 End Class

 ''' <summary>
 ''' Depth-first exact-cover search that picks exactly a given number of patterns whose counts sum
 ''' to the available pieces. It prunes with per-size and total-unit bounds, branches on the size
 ''' with the fewest fitting patterns, and remembers remaining-count states already proven to fail.
 ''' Its time limit runs from construction, and its node count continues from the value passed in.
 ''' </summary>
 Private NotInheritable Class Searcher

  Private ReadOnly _candidates As List(Of Candidate)
  Private ReadOnly _bySize As List(Of Integer)()
  Private ReadOnly _sizeCount As Integer
  Private ReadOnly _maxUsed As Integer
  Private ReadOnly _room As Integer
  Private ReadOnly _units As Integer()
  Private ReadOnly _timeLimitSeconds As Double
  Private ReadOnly _progress As IProgress(Of Integer)
  Private ReadOnly _cancel As Func(Of Boolean)
  ''' <summary>
  ''' Keys of states proven unsolvable; a branch abandoned by timeout is never added, so only real
  ''' failures are recorded.
  ''' </summary>
  Private ReadOnly _failedStates As HashSet(Of String) = New HashSet(Of String)(StringComparer.Ordinal)
  Private ReadOnly _watch As Stopwatch = Stopwatch.StartNew()
  Private _timedOut As Boolean
  Private _nodeCount As Long

  Friend Sub New(candidates As List(Of Candidate),
   bySize As List(Of Integer)(),
   sizeCount As Integer,
   maxUsed As Integer,
   room As Integer,
   units As Integer(),
   timeLimitSeconds As Double,
   progress As IProgress(Of Integer),
   cancel As Func(Of Boolean),
   nodeCount As Long)
   _candidates = candidates
   _bySize = bySize
   _sizeCount = sizeCount
   _maxUsed = maxUsed
   _room = room
   ' The units array is cloned so the caller's copy can change without affecting the search.
   _units = CType(units.Clone(), Integer())
   _timeLimitSeconds = timeLimitSeconds
   _progress = progress
   _cancel = cancel
   _nodeCount = nodeCount
  End Sub

  Friend ReadOnly Property NodeCount As Long
   Get
    Return _nodeCount
   End Get
  End Property

  ''' <summary>
  ''' Returns the chosen pattern indexes, one per bar, or Nothing when no cover with exactly
  ''' binCount bars was found in time. The caller's available array is not changed.
  ''' </summary>
  Friend Function TrySolve(available As Integer(), binCount As Integer) As List(Of Integer)
   Dim remaining As Integer() = CType(available.Clone(), Integer())
   Dim chosen As New List(Of Integer)()

   If Not Search(remaining, binCount, chosen) Then
    Return Nothing
   End If
   Return chosen
  End Function

  Private Function Search(remaining As Integer(), binsLeft As Integer,
   chosen As List(Of Integer)) As Boolean
   _nodeCount += 1

   If _cancel IsNot Nothing AndAlso _cancel() Then
    Throw New OperationCanceledException()
   End If

   If _watch.Elapsed.TotalSeconds >= _timeLimitSeconds Then
    _timedOut = True
    Return False
   End If

   ' Every piece is placed, which counts as success only when exactly the requested number of bars
   ' was used.
   If Not remaining.Any(Function(count) count > 0) Then
    Return binsLeft = 0
   End If

   If binsLeft <= 0 Then
    Return False
   End If

   Dim totalUnits As Long = 0

   For i As Integer = 0 To _sizeCount - 1
    If remaining(i) <= 0 Then
     Continue For
    End If

    totalUnits += CLng(remaining(i)) * _units(i)

    Dim maxPerBin As Integer = 0

    For Each index As Integer In _bySize(i)
     maxPerBin = Math.Max(maxPerBin, _candidates(index).Counts(i))
    Next index

    ' The most copies of size i any single pattern holds sets a lower bound on bars: 7 remaining
    ' with at most 3 per bar need 3 bars, so this fails when only 2 are left.
    If maxPerBin > 0 AndAlso CInt(Math.Ceiling(remaining(i) / maxPerBin)) > binsLeft Then
     Return False
    End If
   Next i

   ' The remaining units cannot fit if they exceed what the remaining bars could hold.
   If totalUnits > CLng(binsLeft) * _maxUsed Then
    Return False
   End If

   ' A state is the bars left plus the remaining counts, joined with separators from StringTable.
   Dim stateKey As String = binsLeft.ToString() & StringTable.GetStateSeparator() & String.Join(StringTable.GetCachedString4453(), remaining)
   If _failedStates.Contains(stateKey) Then
    Return False
   End If

   Dim pickIndex As Integer = -1
   Dim options As List(Of Integer) = Nothing

   ' Branches on the size with the fewest fitting patterns so dead ends appear early; a size with
   ' no fitting pattern fails this state at once, and a size with exactly one fitting pattern
   ' stops the scan.
   For i As Integer = 0 To _sizeCount - 1
    If remaining(i) > 0 Then
     Dim fitting As New List(Of Integer)()

     For Each index As Integer In _bySize(i)
      If _cancel IsNot Nothing AndAlso _cancel() Then
       Throw New OperationCanceledException()
      End If

      _nodeCount += 1
      If Fits(_candidates(index), remaining) Then
       fitting.Add(index)
      End If
     Next

     If fitting.Count = 0 Then
      _failedStates.Add(stateKey)
      Return False
     End If

     If pickIndex < 0 OrElse fitting.Count < options.Count Then
      pickIndex = i
      options = fitting
      If fitting.Count = 1 Then
       Exit For
      End If
     End If
    End If
   Next i

   ' Leftover is never negative here, since used never exceeds room. This tries the smallest
   ' leftover first, then the fuller pattern; full ties keep the bySize order.
   options = options.
    OrderBy(Function(index) Math.Abs(_candidates(index).Leftover)).
    ThenBy(Function(index) _candidates(index).Leftover).
    ThenByDescending(Function(index) _candidates(index).UsedUnits).
    ToList()

   ' Each option recurses on a reduced copy of the counts, and chosen is pushed before and popped
   ' after a failed recursion, so on success it holds the full path.
   For Each choice As Integer In options
    If _cancel IsNot Nothing AndAlso _cancel() Then
     Throw New OperationCanceledException()
    End If

    Dim candidate As Candidate = _candidates(choice)
    Dim reduced As Integer() = CType(remaining.Clone(), Integer())
    For j As Integer = 0 To _sizeCount - 1
     reduced(j) -= candidate.Counts(j)
    Next

    chosen.Add(choice)
    If Search(reduced, binsLeft - 1, chosen) Then
     Return True
    End If
    chosen.RemoveAt(chosen.Count - 1)

    ' After a timeout the search unwinds without trying further options and without recording this
    ' state as failed.
    If _timedOut Then
     Return False
    End If
   Next

   ' Every option failed, so this exact state is recorded and later visits return at once.
   _failedStates.Add(stateKey)
   Return False
  End Function

  Private Function Fits(candidate As Candidate, container As Integer()) As Boolean
   For i As Integer = 0 To _sizeCount - 1
    If candidate.Counts(i) > container(i) Then
     Return False
    End If
   Next i
   Return True
  End Function
 End Class

 ''' <summary>
 ''' Thrown only by EnumerateCombinations when the pattern list exceeds its limit; SolveWithSearch
 ''' and SolveDirect catch it and fall back to SolveGreedyBins.
 ''' </summary>
 Private NotInheritable Class SearchLimitException
  Inherits Exception
 End Class
End Class
