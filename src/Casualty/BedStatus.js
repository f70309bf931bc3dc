// Pages through the occupants that the bed-details repeater has just listed in #DivBedDet, one
// occupant (the eight rows of its ItemTemplate) to a page, with previous and next links beside the
// list. Called after each bed-details postback, it starts over on the new rows.
function setPageNation() {
    var panel = document.getElementById("DivBedDet");
    var table = panel.getElementsByTagName("table")[0];
    var rows = table ? table.rows : [];
    var pageCount = Math.ceil(rows.length / 8);
    var pager = document.getElementById("bedPager");
    if (!pager) {
        pager = document.createElement("div");
        pager.id = "bedPager";
        pager.innerHTML = '<a href="#" id="bedPrev">Previous</a> <span id="bedPageNo"></span> <a href="#" id="bedNext">Next</a>';
        panel.appendChild(pager);
    }
    var page = 0;
    function show(newPage) {
        if (newPage < 0 || newPage >= pageCount) {
            return false;
        }
        page = newPage;
        for (var i = 0; i < rows.length; i++) {
            rows[i].style.display = Math.floor(i / 8) === page ? "" : "none";
        }
        document.getElementById("bedPageNo").innerHTML = (page + 1) + " / " + pageCount;
        return false;
    }
    document.getElementById("bedPrev").onclick = function () { return show(page - 1); };
    document.getElementById("bedNext").onclick = function () { return show(page + 1); };
    pager.style.display = pageCount > 1 ? "" : "none";
    show(0);
}
