// topo_change.cmd: topo_change, the topology clean-up of the surface (Solve -> Topology Change).
// Its two tests are switched by topo_change_1_test_ind and topo_change_2_test_ind, which the
// prebuilt tank sets; on another surface both start switched off.

if not is_defined("topo_change_1_test_ind") then topo_change_1_test_ind := 0
if not is_defined("topo_change_2_test_ind") then topo_change_2_test_ind := 0

topo_change := {
    topo_len := avg(edge where not fixed, length)/5;
    t topo_len;                                     // tiny edges
    w topo_len^2;                                   // small triangles
    if topo_change_1_test_ind == 1 then o;          // test 1: non-minimal vertices popped
    if topo_change_2_test_ind == 1 then O;          // test 2: non-minimal edges popped
    printf "Topology change: %d vertices, %d edges, %d facets\n",
        count(vertex, id), count(edge, id), count(facet, id)
}
