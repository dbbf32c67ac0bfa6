// gen_com.cmd: the commands the interface sends; gen_com_sup.cmd declares their variables.

// The volume constraint follows the fill ratio eta of a tank of aspect ratio lambda.
cons_adjust := { set body[1].target (1-eta)*(pi*(4/3+lambda)) }

// One round of vertex averaging, equiangulation and iterations.
go_vug := {
    V; u; g 5;
    if constr_adj_idx == 1 and cons_adj_idx == 1 then cons_adjust
}

// go_vug until the energy changes by less than error (100 rounds at most).
converge := {
    conv_old := total_energy + 2*abs(error) + 1;
    conv_round := 0;
    while abs(conv_old - total_energy) >= error and conv_round < 100 do
    { conv_old := total_energy; go_vug; conv_round += 1 };
    printf "Converged: total_energy = %17.15g after %d rounds\n", total_energy, conv_round
}

// Refines until the not fixed vertices reach vertex_number (resolution_idx 1) or no not
// fixed edge is longer than lr_max (resolution_idx 2); 10 refinements at most.
grid_resolution := {
    res_round := 0;
    if resolution_idx == 1 then
        while count(vertex where not fixed, id) < vertex_number and res_round < 10 do
        { refine edge where not fixed; go_vug; res_round += 1 }
    else
        while max(edge where not fixed, length) > lr_max and res_round < 10 do
        { refine edge where not fixed and length > lr_max; go_vug; res_round += 1 }
}

// The convergence run: converg_idx 1 brings the mesh to the grid resolution first, 2 only
// converges, 3 has nothing left to do.
script_converg := {
    if converg_idx == 1 then grid_resolution;
    if converg_idx == 1 or converg_idx == 2 then {
        converge;
        if hessian_idx == 1 then {
            if vert_fix_idx == 1 then {
                fix vertex where not fixed and (on_constraint 1 or on_constraint 2 or on_constraint 3 or on_constraint 4);
                hessian;
                unfix vertex where on_constraint 1 or on_constraint 2 or on_constraint 3 or on_constraint 4
            } else hessian
        };
        error_ori_old := error_ori;
        vertex_number_old := vertex_number;
        lr_max_old := lr_max
    }
}

// Refines the fixed edges until the fixed vertices reach vertex_number_fixed
// (tank_wall_res_idx 1) or no fixed edge is longer than lr_fixed_max (tank_wall_res_idx 2);
// 10 refinements at most.
tank_wall_refine := {
    wall_round := 0;
    if tank_wall_res_idx == 1 then
        while count(vertex where fixed, id) < vertex_number_fixed and wall_round < 10 do
        { refine edge where fixed; wall_round += 1 }
    else
        while max(edge where fixed, length) > lr_fixed_max and wall_round < 10 do
        { refine edge where fixed and length > lr_fixed_max; wall_round += 1 };
    printf "Fixed vertices: %d\n", count(vertex where fixed, id)
}

// Steps the Bond number by bond_inc up to bond_fin, converging at each step.
bond_rout := {
    while (bond_inc > 0 and Bond < bond_fin) or (bond_inc < 0 and Bond > bond_fin) do {
        Bond := Bond + bond_inc;
        if (bond_inc > 0 and Bond > bond_fin) or (bond_inc < 0 and Bond < bond_fin) then Bond := bond_fin;
        recalc;
        converge;
        bond_value := Bond;
        printf "Bond = %f  total_energy = %17.15g\n", Bond, total_energy
    }
}

// Steps the direction of gravity phi by phi_inc up to phi_fin, converging at each step.
phi_rout := {
    while (phi_inc > 0 and phi < phi_fin) or (phi_inc < 0 and phi > phi_fin) do {
        phi := phi + phi_inc;
        if (phi_inc > 0 and phi > phi_fin) or (phi_inc < 0 and phi < phi_fin) then phi := phi_fin;
        recalc;
        converge;
        printf "phi = %f  total_energy = %17.15g\n", phi, total_energy
    }
}

// Aspect ratio change from lam_old to lam_new: the constraint adjustment is released, the
// surface is stretched along the tank axis before lambda changes, and after lambda and the
// volume are set the surface converges again.
cons_rel := { cons_adj_idx := 0 }
ar_pre_op := { set vertex z z*lam_new/lam_old; recalc }
ar_op := {
    cons_adj_idx := 1;
    go_vug;
    printf "lambda = %f  eta = %f  body[1].target = %f\n", lambda, eta, body[1].target
}

// The extents of the geometry with the tank parameters, for the script output window. The
// window's markers are put together as they are printed, so that reading this file, which the
// engine echoes, opens no window.
geom_print := {
    printf "___BEGIN%sUPDATE\n", "___";
    printf "dx: %11.6f  dy: %11.6f  dz: %11.6f\n",
        max(vertex where not fixed, x) - min(vertex where not fixed, x),
        max(vertex where not fixed, y) - min(vertex where not fixed, y),
        max(vertex where not fixed, z) - min(vertex where not fixed, z);
    printf "lambda: %f  eta: %f  phi: %f  Bond: %f\n", lambda, eta, phi, Bond;
    printf "___END%sUPDATE\n", "___"
}

do_name := { printf "Datafile: %s\n", datafilename }
