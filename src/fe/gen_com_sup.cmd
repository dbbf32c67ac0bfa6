// gen_com_sup.cmd: the variables the interface sets, prints and tests, with their defaults.

lambda := 1               // tank aspect ratio
eta := 0.5                // fill ratio
phi := 0                  // direction of gravity, degrees from the -z axis
Bond := 0                 // Bond number
bond_value := 0           // the last Bond number a Bond # sweep converged

error := 1e-6             // the convergence error: energy change that counts as converged
error_ori := 1e-6         // the error set by hand or by set_error
error_ori_old := 1e-6     // error_ori at the last convergence run
error_idx := 1            // 0: error set by hand, 1: error from set_error

converg_idx := 1          // 1: grid resolution then convergence, 2: convergence only, 3: done
resolution_idx := 1       // grid resolution by 1: vertex number, 2: maximum edge length
vertex_number := 256      // not fixed vertices wanted
vertex_number_old := 0
lr_max := 0.5             // longest not fixed edge wanted
lr_max_old := 0

tank_wall_res_idx := 1    // tank wall refinement by 1: vertex number, 2: maximum edge length
vertex_number_fixed := 64 // fixed vertices wanted
lr_fixed_max := 0.5       // longest fixed edge wanted

cons_adj_idx := 1         // 0 while a command sets the target volume itself
constr_adj_idx := 0       // Convergence Run Settings: constraint runtime adjustment
hessian_idx := 0          // Convergence Run Settings: hessian after converging
vert_fix_idx := 0         // Convergence Run Settings: wall vertices fixed for the hessian

lam_old := 1              // aspect ratio before and after an aspect ratio change
lam_new := 1
bond_inc := 1             // Bond number sweep: increment and final value
bond_fin := 0
phi_inc := 10             // gravity direction sweep: increment and final value
phi_fin := 0
