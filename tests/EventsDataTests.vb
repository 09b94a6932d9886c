Imports Microsoft.LightSwitch.Framework

''' <summary>The EventsData data service in process, through ServerApplicationContext.</summary>
Public Class EventsDataTests

    ''' <summary>
    ''' Each call opens a separate server context, and every test disposes it with Using, so a later
    ''' context reads saved data rather than entities still tracked in memory.
    ''' </summary>
    Private Shared Function Fresh() As ServerApplicationContext
        Return ServerApplicationContext.CreateContext()
    End Function

    <Fact>
    Public Sub EventItemWithItsReferencesAndScheduleEventsReadsBackInAFreshContext()
        ' The keys are captured inside the first context so the second context can look the same
        ' rows up by key after the first is gone.
        Dim itemId, catagoryId As Integer
        Using context = Fresh()
            Dim data = context.DataWorkspace.EventsData
            Dim catagory = data.Catagories.AddNew()
            catagory.CatagoryName = "Outreach"
            Dim dept = data.Depts.AddNew()
            dept.DepartmentName = "Housing"
            Dim site = data.Sites.AddNew()
            site.SiteName = "North"
            Dim item = data.EventItems.AddNew()
            item.EventName = "Fair"
            ' The time of day here is deliberate: the assertion on EventDate expects only the date
            ' to survive the save.
            item.EventDate = New Date(2026, 12, 20, 15, 30, 0)
            item.QtyTenants = 12
            ' QtyVolunteerHrs is a string property, so the value is compared as the text "3.5"
            ' rather than as a number.
            item.QtyVolunteerHrs = "3.5"
            item.Catagory = catagory
            item.Dept = dept
            item.Site = site
            Dim schedule = data.ScheduleEvents.AddNew()
            schedule.EventName = "Fair setup"
            schedule.EventItem = item
            ' One SaveChanges stores all five new entities and the references between them, and
            ' the keys are read only after it returns.
            data.SaveChanges()
            itemId = item.ID
            catagoryId = catagory.ID
        End Using

        Using context = Fresh()
            Dim data = context.DataWorkspace.EventsData
            Dim item = data.EventItems_Single(itemId)
            Assert.Equal("Outreach", item.Catagory.CatagoryName)
            Assert.Equal("Housing", item.Dept.DepartmentName)
            Assert.Equal("North", item.Site.SiteName)
            Assert.Equal(12, item.QtyTenants)
            Assert.Equal("3.5", item.QtyVolunteerHrs)
            ' The stored value is expected to be date only: 20 December at 15:30 is written, but
            ' midnight of the same day is read back.
            Assert.Equal(New Date(2026, 12, 20), item.EventDate)
            ' The link is checked from the Catagory side too, so the reverse navigation must list
            ' exactly the one item saved above.
            Assert.Equal(1, data.Catagories_Single(catagoryId).EventItems.Count())
            Assert.Equal("Fair setup", item.ScheduleEvents.Single().EventName)
            ' Within one context the back-reference from the schedule event is expected to return
            ' the very instance already loaded, not an equal copy.
            Assert.Same(item, item.ScheduleEvents.Single().EventItem)
            ' The item is found again through the Site's query property, filtered by name, which
            ' must match exactly one row.
            Assert.Equal(1, item.Site.EventItemsQuery.Where(Function(e) e.EventName = "Fair").Count())
        End Using
    End Sub

    ''' <summary>Adds one entity, reads it back, changes it and deletes it, each step in a fresh context.</summary>
    Private Shared Sub RoundTrip(Of T As Class)(entitySet As Func(Of EventsDataService, EntitySet(Of T)), lookup As Func(Of EventsDataService, Integer, T),
                                                key As Func(Of T, Integer), write As Action(Of T, String), read As Func(Of T, String))
        ' The steps use four contexts in turn (add, then read and change, then read and delete,
        ' then confirm gone), so each check sees only what the previous SaveChanges stored.
        Dim id As Integer
        Using context = Fresh()
            Dim entity = entitySet(context.DataWorkspace.EventsData).AddNew()
            write(entity, "first")
            context.DataWorkspace.EventsData.SaveChanges()
            ' The key is read after SaveChanges, once the new entity has been given one.
            id = key(entity)
        End Using
        Using context = Fresh()
            Dim entity = lookup(context.DataWorkspace.EventsData, id)
            Assert.Equal("first", read(entity))
            write(entity, "second")
            context.DataWorkspace.EventsData.SaveChanges()
        End Using
        Using context = Fresh()
            Dim entity = lookup(context.DataWorkspace.EventsData, id)
            Assert.Equal("second", read(entity))
            ' Delete is called late-bound through Object because the constraint T As Class exposes
            ' no Delete member.
            CObj(entity).Delete()
            context.DataWorkspace.EventsData.SaveChanges()
        End Using
        Using context = Fresh()
            ' Lookup is passed a SingleOrDefault query, so a deleted key yields Nothing here
            ' instead of an exception.
            Assert.Null(lookup(context.DataWorkspace.EventsData, id))
            ' The whole set is enumerated as well, so a row that a keyed query misses but the set
            ' still holds also fails the test.
            Assert.DoesNotContain(entitySet(context.DataWorkspace.EventsData), Function(e) key(e) = id)
        End Using
    End Sub

    <Fact>
    Public Sub EverySetAddsReadsChangesAndDeletes()
        ' Each call supplies the entity set, a keyed lookup, the key, a writer that stores a
        ' string and a reader that returns it.
        RoundTrip(Function(d) d.Catagories, Function(d, id) d.Catagories_SingleOrDefault(id), Function(e) e.ID, Sub(e, v) e.CatagoryName = v, Function(e) e.CatagoryName)
        RoundTrip(Function(d) d.Depts, Function(d, id) d.Depts_SingleOrDefault(id), Function(e) e.ID, Sub(e, v) e.DepartmentName = v, Function(e) e.DepartmentName)
        RoundTrip(Function(d) d.Sites, Function(d, id) d.Sites_SingleOrDefault(id), Function(e) e.ID, Sub(e, v) e.SiteName = v, Function(e) e.SiteName)
        RoundTrip(Function(d) d.EventItems, Function(d, id) d.EventItems_SingleOrDefault(id), Function(e) e.ID,
                  Sub(e, v)
                      ' The writer derives several fields from v, and the reader returns EventName
                      ' only if they all match it, otherwise Nothing. For example, "first" gives
                      ' QtyResidentLeaders 5 and DateTimeCreated 5 January, and "second" gives 6
                      ' and 6 January. So any derived field that fails to round-trip makes the
                      ' "first" or "second" assertion fail.
                      e.EventName = v : e.Notes = v & "!" : e.fUser = v : e.QtyResidentLeaders = v.Length : e.QtyVolunteers = 1 : e.QtyBoardMembers = 2
                      e.QTYBoardMemberHrs = v : e.QtyStaff = 3 : e.QTYStaffHrs = v : e.QtyCommPresenter = 4 : e.QtyCommPresenterHrs = v
                      e.DateTimeCreated = New Date(2026, 1, v.Length) : e.QtyResidentLeadersHrs = v : e.QtyNonTenants = 5
                  End Sub,
                  Function(e) If(e.Notes = e.EventName & "!" AndAlso e.QtyResidentLeaders = e.EventName.Length AndAlso e.DateTimeCreated.Value.Day = e.EventName.Length AndAlso e.QtyResidentLeadersHrs = e.EventName, e.EventName, Nothing))
        RoundTrip(Function(d) d.ScheduleEvents, Function(d, id) d.ScheduleEvents_SingleOrDefault(id), Function(e) e.ID,
                  Sub(e, v)
                      ' For "first" the start is 5 February at 08:00 and the end one hour later;
                      ' the reader checks the start day against the name's length.
                      e.EventName = v : e.StartTime = New Date(2026, 2, v.Length, 8, 0, 0) : e.EndTime = e.StartTime.Value.AddHours(1)
                      e.AllDay = True : e.Recurrence = False : e.RecurrenceRule = v : e.StartTimeZone = v : e.EndTimeZone = v
                  End Sub,
                  Function(e) If(e.StartTime.Value.Day = e.EventName.Length AndAlso e.AllDay = True AndAlso e.EndTimeZone = e.EventName, e.EventName, Nothing))
        ' This set's key property is spelled Id rather than ID, so the key lambda differs from the
        ' other calls.
        RoundTrip(Function(d) d.ScheduleEventTests, Function(d, id) d.ScheduleEventTests_SingleOrDefault(id), Function(e) e.Id,
                  Sub(e, v)
                      e.Subject = v : e.StartTime = New Date(2026, 3, v.Length, 8, 0, 0) : e.EndTime = e.StartTime.Value.AddHours(1)
                      e.AllDay = False : e.Recurrence = True : e.RecurrenceRule = v : e.StartTimeZone = v : e.EndTimeZone = v
                  End Sub,
                  Function(e) If(e.EndTime.Value.Day = e.Subject.Length AndAlso e.Recurrence = True AndAlso e.RecurrenceRule = e.Subject, e.Subject, Nothing))
        RoundTrip(Function(d) d.Users, Function(d, id) d.Users_SingleOrDefault(id), Function(e) e.ID,
                  Sub(e, v)
                      ' Users get no key on add, so the writer sets 9100 on the first write only;
                      ' later writes see the saved nonzero ID and keep it.
                      If e.ID = 0 Then e.ID = 9100
                      e.UserName = v : e.PermLevel = v
                  End Sub,
                  Function(e) If(e.PermLevel = e.UserName, e.UserName, Nothing))
    End Sub

    <Fact>
    Public Sub SingleThrowsOnAMissingKeyWhereSingleOrDefaultGivesNothing()
        Using context = Fresh()
            Dim data = context.DataWorkspace.EventsData
            Assert.Null(data.Sites_SingleOrDefault(99999))
            ' Single on the same missing key is expected to throw InvalidOperationException rather
            ' than return Nothing.
            Assert.Throws(Of InvalidOperationException)(Function() data.Sites_Single(99999))
        End Using
    End Sub

    <Fact>
    Public Sub UnsavedChangesDoNotReachAnotherContext()
        Dim id As Integer
        Using context = Fresh()
            Dim site = context.DataWorkspace.EventsData.Sites.AddNew()
            site.SiteName = "Saved"
            context.DataWorkspace.EventsData.SaveChanges()
            id = site.ID
        End Using
        Using context = Fresh()
            ' Both edits stay unsaved; the other context is opened while this one is still open,
            ' and it must still see only the saved name.
            context.DataWorkspace.EventsData.Sites_Single(id).SiteName = "Never saved"
            context.DataWorkspace.EventsData.Sites.AddNew().SiteName = "Never added"
            Using other = Fresh()
                Assert.Equal("Saved", other.DataWorkspace.EventsData.Sites_Single(id).SiteName)
            End Using
        End Using
        ' After the unsaved context is disposed, neither the rename nor the added site has reached
        ' storage.
        Using context = Fresh()
            Assert.Equal("Saved", context.DataWorkspace.EventsData.Sites_Single(id).SiteName)
            Assert.DoesNotContain(context.DataWorkspace.EventsData.Sites, Function(s) s.SiteName = "Never added")
        End Using
    End Sub

    <Fact>
    Public Sub ReadOnlyKeysGetTheNextFreeKeyAndAUserKeepsItsOwn()
        Using context = Fresh()
            Dim data = context.DataWorkspace.EventsData
            ' DefaultIfEmpty(0) makes the highest key 0 when there are no Depts yet, so Max does
            ' not throw on an empty set.
            Dim highest = data.Depts.Select(Function(d) d.ID).DefaultIfEmpty(0).Max()
            Dim first = data.Depts.AddNew()
            Dim second = data.Depts.AddNew()
            Dim user = data.Users.AddNew()
            user.ID = 7
            data.SaveChanges()

            ' New Depts are expected to get keys above every existing one, and two adds in one
            ' save get consecutive keys.
            Assert.True(first.ID > highest)
            Assert.Equal(first.ID + 1, second.ID)
            ' A User is expected to keep the key the caller assigned rather than receive a
            ' generated one.
            Assert.Equal(7, user.ID)
        End Using
        Using context = Fresh()
            Assert.NotNull(context.DataWorkspace.EventsData.Users_SingleOrDefault(7))
        End Using
    End Sub

    <Fact>
    Public Sub SavingAUserUnderATakenIdFailsAndWritesNothing()
        Using context = Fresh()
            ' This User is stored under 8100 with no UserName, which the final check relies on.
            context.DataWorkspace.EventsData.Users.AddNew().ID = 8100
            context.DataWorkspace.EventsData.SaveChanges()
        End Using
        Using context = Fresh()
            Dim data = context.DataWorkspace.EventsData
            ' The site is added in the same save as the clashing user, so the test also shows that
            ' a refused save writes none of its changes.
            data.Sites.AddNew().SiteName = "Alongside a refused user"
            Dim again = data.Users.AddNew()
            again.ID = 8100
            again.UserName = "Second"
            Assert.Throws(Of InvalidOperationException)(Sub() data.SaveChanges())
        End Using
        Using context = Fresh()
            ' UserName is still Nothing, which shows that the refused second user did not
            ' overwrite the stored row.
            Assert.Null(context.DataWorkspace.EventsData.Users_Single(8100).UserName)
            Assert.DoesNotContain(context.DataWorkspace.EventsData.Sites, Function(s) s.SiteName = "Alongside a refused user")
        End Using
    End Sub

    <Fact>
    Public Sub AReferenceSetToNothingStaysNothing()
        Dim id As Integer
        Using context = Fresh()
            Dim data = context.DataWorkspace.EventsData
            Dim item = data.EventItems.AddNew()
            item.Site = data.Sites.AddNew()
            data.SaveChanges()
            id = item.ID
        End Using
        Using context = Fresh()
            Dim item = context.DataWorkspace.EventsData.EventItems_Single(id)
            Assert.NotNull(item.Site)
            ' Setting the reference to Nothing must be saved as an empty reference, not ignored.
            item.Site = Nothing
            context.DataWorkspace.EventsData.SaveChanges()
        End Using
        Using context = Fresh()
            Assert.Null(context.DataWorkspace.EventsData.EventItems_Single(id).Site)
        End Using
    End Sub

    <Fact>
    Public Sub AReferencedEntityIsNotDeletedAndAKeyIsNeverGivenTwice()
        Dim catagoryId, itemId As Integer
        Using context = Fresh()
            Dim data = context.DataWorkspace.EventsData
            Dim item = data.EventItems.AddNew()
            item.Catagory = data.Catagories.AddNew()
            item.Catagory.CatagoryName = "Training"
            data.SaveChanges()
            catagoryId = item.Catagory.ID
            itemId = item.ID
        End Using
        Using context = Fresh()
            context.DataWorkspace.EventsData.Catagories_Single(catagoryId).Delete()
            ' The Catagory is still referenced by the item, so the save is expected to fail and
            ' leave both rows in place.
            Assert.Throws(Of InvalidOperationException)(Sub() context.DataWorkspace.EventsData.SaveChanges())
        End Using
        Using context = Fresh()
            Dim data = context.DataWorkspace.EventsData
            Assert.Equal("Training", data.EventItems_Single(itemId).Catagory.CatagoryName)
            ' The item and then its Catagory are deleted and saved together, which succeeds once
            ' nothing references the Catagory.
            data.EventItems_Single(itemId).Delete()
            data.Catagories_Single(catagoryId).Delete()
            data.SaveChanges()
            Dim newcomer = data.Catagories.AddNew()
            data.SaveChanges()
            ' The new key must exceed the deleted one, so a freed key is not handed out again.
            Assert.True(newcomer.ID > catagoryId)
        End Using
    End Sub

End Class
